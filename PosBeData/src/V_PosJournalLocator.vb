' Holds one row of sale journal data as a bindable object that keeps three copies of every column:
' the current values, a snapshot taken when editing starts, and the values last accepted.
' LoadDataFromDto pushes each dto column through the property setters and by default then calls
' AcceptChanges, so the Original* properties match what was loaded. GetDto goes the other way and
' builds a fresh dto from the current values, and GetClone copies the values into a new object.
' BeginEdit and CancelEdit use the snapshot to roll back uncommitted edits, and CancelEdit also
' removes a new object from its owning collection. Every column setter stores and notifies only
' when the value really changes.
Imports GalriVik

''' <summary>
''' The members m_Editing, m_NewObject, IsDeleted, IsInserted and HasChanges, and the load and
''' notification helpers called below, are not declared in this class. It relies on
''' BaseBizDataObject for them.
''' </summary>
Public Class V_PosJournalLocator
  Inherits BaseBizDataObject

#Region "Private attributes"
  ''' <summary>
  ''' Identity of the dto this object was loaded from or is sent as. LoadDataFromDto copies it in
  ''' and GetDto copies it out. GetClone gives the copy a new one, so the copy does not carry the
  ''' source's identity.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto. Each GetDto call
  ''' replaces it with a new instance.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_PosJournalLocator
  ''' <summary>
  ''' Current column values, which the public properties read and write. The Old and Org groups
  ''' below mirror these field for field, all 28 of them.
  ''' </summary>
  Private m_Sale_ID As Nullable(Of Decimal)
  Private m_Store_ID As Nullable(Of Decimal)
  Private m_Reg_Num_NR As Nullable(Of Decimal)
  Private m_User_ID As Nullable(Of Decimal)
  Private m_Invoice_ID As Nullable(Of Decimal)
  Private m_POS_Sale_NR As Nullable(Of Decimal)
  Private m_Trans_DT As Nullable(Of Date)
  Private m_Sale_DT As Nullable(Of Date)
  Private m_Void_YN As String
  Private m_Total_NR As Nullable(Of Decimal)
  Private m_Trans_Complete_DT As Nullable(Of Date)
  Private m_Trans_UID As String
  Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of Date)
  Private m_Mod_BY As String
  Private m_Mod_DT As Nullable(Of Date)
  Private m_Activ_YN As String
  Private m_Cust_Info_TX As String
  Private m_ItemNum As Nullable(Of Decimal)
  Private m_ItemTotal As Nullable(Of Decimal)
  Private m_SaleTotal As Nullable(Of Decimal)
  Private m_Users_UserID As Nullable(Of Decimal)
  Private m_Cust_ID As Nullable(Of Decimal)
  Private m_Card_No_TX As String
  Private m_FullName As String
  Private m_Sale_Sts_CD As String
  Private m_PaymentTotal_NR As Nullable(Of Decimal)
  Private m_StoreName As Nullable(Of Decimal)
#End Region

#Region " Edit Values "
  ''' <summary>
  ''' Snapshot written by BeginEdit when editing starts and written back by CancelEdit. Within this
  ''' class only CancelEdit reads these fields.
  ''' </summary>
  Private m_OldSale_ID As Nullable(Of Decimal)
  Private m_OldStore_ID As Nullable(Of Decimal)
  Private m_OldReg_Num_NR As Nullable(Of Decimal)
  Private m_OldUser_ID As Nullable(Of Decimal)
  Private m_OldInvoice_ID As Nullable(Of Decimal)
  Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
  Private m_OldTrans_DT As Nullable(Of Date)
  Private m_OldSale_DT As Nullable(Of Date)
  Private m_OldVoid_YN As String
  Private m_OldTotal_NR As Nullable(Of Decimal)
  Private m_OldTrans_Complete_DT As Nullable(Of Date)
  Private m_OldTrans_UID As String
  Private m_OldCreat_BY As String
  Private m_OldCreat_DT As Nullable(Of Date)
  Private m_OldMod_BY As String
  Private m_OldMod_DT As Nullable(Of Date)
  Private m_OldActiv_YN As String
  Private m_OldCust_Info_TX As String
  Private m_OldItemNum As Nullable(Of Decimal)
  Private m_OldItemTotal As Nullable(Of Decimal)
  Private m_OldSaleTotal As Nullable(Of Decimal)
  Private m_OldUsers_UserID As Nullable(Of Decimal)
  Private m_OldCust_ID As Nullable(Of Decimal)
  Private m_OldCard_No_TX As String
  Private m_OldFullName As String
  Private m_OldSale_Sts_CD As String
  Private m_OldPaymentTotal_NR As Nullable(Of Decimal)
  Private m_OldStoreName As Nullable(Of Decimal)
#End Region

#Region " Accepted Values "
  ''' <summary>
  ''' Values as of the last AcceptChanges call, exposed read-only through the Original* properties.
  ''' They stay Nothing until AcceptChanges first runs, for example after only the 28-argument
  ''' constructor or after GetClone.
  ''' </summary>
  Private m_OrgSale_ID As Nullable(Of Decimal)
  Private m_OrgStore_ID As Nullable(Of Decimal)
  Private m_OrgReg_Num_NR As Nullable(Of Decimal)
  Private m_OrgUser_ID As Nullable(Of Decimal)
  Private m_OrgInvoice_ID As Nullable(Of Decimal)
  Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
  Private m_OrgTrans_DT As Nullable(Of Date)
  Private m_OrgSale_DT As Nullable(Of Date)
  Private m_OrgVoid_YN As String
  Private m_OrgTotal_NR As Nullable(Of Decimal)
  Private m_OrgTrans_Complete_DT As Nullable(Of Date)
  Private m_OrgTrans_UID As String
  Private m_OrgCreat_BY As String
  Private m_OrgCreat_DT As Nullable(Of Date)
  Private m_OrgMod_BY As String
  Private m_OrgMod_DT As Nullable(Of Date)
  Private m_OrgActiv_YN As String
  Private m_OrgCust_Info_TX As String
  Private m_OrgItemNum As Nullable(Of Decimal)
  Private m_OrgItemTotal As Nullable(Of Decimal)
  Private m_OrgSaleTotal As Nullable(Of Decimal)
  Private m_OrgUsers_UserID As Nullable(Of Decimal)
  Private m_OrgCust_ID As Nullable(Of Decimal)
  Private m_OrgCard_No_TX As String
  Private m_OrgFullName As String
  Private m_OrgSale_Sts_CD As String
  Private m_OrgPaymentTotal_NR As Nullable(Of Decimal)
  Private m_OrgStoreName As Nullable(Of Decimal)
#End Region

#Region " Collection Support "
  ' Reference to collection which this object belongs to. 
  ' Used when object has to be removed from collection.
  Friend m_ParentList As V_PosJournalLocatorCollection

#End Region

#Region " Constructors "
  ''' <summary>
  ''' Runs LoadNew before any property is set. GetClone builds its copy through this constructor and
  ''' then fills it through the setters.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub
  ''' <summary>
  ''' Fills all 28 current fields straight from the arguments and bypasses the setters, so no
  ''' property-changed notification fires. Nothing and empty strings are also stored exactly as
  ''' given. It calls neither LoadNew nor AcceptChanges, so the Original* properties read Nothing
  ''' until AcceptChanges is called.
  ''' </summary>
  Public Sub New _
  ( _
    ByVal nSale_ID As Nullable(Of Decimal), _
    ByVal nStore_ID As Nullable(Of Decimal), _
    ByVal nReg_Num_NR As Nullable(Of Decimal), _
    ByVal nUser_ID As Nullable(Of Decimal), _
    ByVal nInvoice_ID As Nullable(Of Decimal), _
    ByVal nPOS_Sale_NR As Nullable(Of Decimal), _
    ByVal nTrans_DT As Nullable(Of Date), _
    ByVal nSale_DT As Nullable(Of Date), _
    ByVal nVoid_YN As String, _
    ByVal nTotal_NR As Nullable(Of Decimal), _
    ByVal nTrans_Complete_DT As Nullable(Of Date), _
    ByVal nTrans_UID As String, _
    ByVal nCreat_BY As String, _
    ByVal nCreat_DT As Nullable(Of Date), _
    ByVal nMod_BY As String, _
    ByVal nMod_DT As Nullable(Of Date), _
    ByVal nActiv_YN As String, _
    ByVal nCust_Info_TX As String, _
    ByVal nItemNum As Nullable(Of Decimal), _
    ByVal nItemTotal As Nullable(Of Decimal), _
    ByVal nSaleTotal As Nullable(Of Decimal), _
    ByVal nUsers_UserID As Nullable(Of Decimal), _
    ByVal nCust_ID As Nullable(Of Decimal), _
    ByVal nCard_No_TX As String, _
    ByVal nFullName As String, _
    ByVal nSale_Sts_CD As String, _
    ByVal nPaymentTotal_NR As Nullable(Of Decimal), _
    ByVal nStoreName As Nullable(Of Decimal) _
  )
    m_Sale_ID = nSale_ID
    m_Store_ID = nStore_ID
    m_Reg_Num_NR = nReg_Num_NR
    m_User_ID = nUser_ID
    m_Invoice_ID = nInvoice_ID
    m_POS_Sale_NR = nPOS_Sale_NR
    m_Trans_DT = nTrans_DT
    m_Sale_DT = nSale_DT
    m_Void_YN = nVoid_YN
    m_Total_NR = nTotal_NR
    m_Trans_Complete_DT = nTrans_Complete_DT
    m_Trans_UID = nTrans_UID
    m_Creat_BY = nCreat_BY
    m_Creat_DT = nCreat_DT
    m_Mod_BY = nMod_BY
    m_Mod_DT = nMod_DT
    m_Activ_YN = nActiv_YN
    m_Cust_Info_TX = nCust_Info_TX
    m_ItemNum = nItemNum
    m_ItemTotal = nItemTotal
    m_SaleTotal = nSaleTotal
    m_Users_UserID = nUsers_UserID
    m_Cust_ID = nCust_ID
    m_Card_No_TX = nCard_No_TX
    m_FullName = nFullName
    m_Sale_Sts_CD = nSale_Sts_CD
    m_PaymentTotal_NR = nPaymentTotal_NR
    m_StoreName = nStoreName
  End Sub
#End Region

#Region " Public Properties "
  ''' <summary>
  ''' Exposes the same reference as the Friend field m_ParentList. CancelEdit uses it to remove a
  ''' new object from its list, and when it is Nothing that removal is simply skipped.
  ''' </summary>
  Public Property ParentList() As V_PosJournalLocatorCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As V_PosJournalLocatorCollection)
      m_ParentList = Value
    End Set
  End Property

#End Region

#Region " Change and Error Management "
  ''' <summary>
  ''' Copies every current value into the Org fields and then hands off to the base implementation,
  ''' so afterwards each Original* property equals its current one. Example: load Total_NR 25 and
  ''' set it to 30; OriginalTotal_NR reads 25 until this runs and 30 afterwards.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgSale_ID = m_Sale_ID
    m_OrgStore_ID = m_Store_ID
    m_OrgReg_Num_NR = m_Reg_Num_NR
    m_OrgUser_ID = m_User_ID
    m_OrgInvoice_ID = m_Invoice_ID
    m_OrgPOS_Sale_NR = m_POS_Sale_NR
    m_OrgTrans_DT = m_Trans_DT
    m_OrgSale_DT = m_Sale_DT
    m_OrgVoid_YN = m_Void_YN
    m_OrgTotal_NR = m_Total_NR
    m_OrgTrans_Complete_DT = m_Trans_Complete_DT
    m_OrgTrans_UID = m_Trans_UID
    m_OrgCreat_BY = m_Creat_BY
    m_OrgCreat_DT = m_Creat_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgActiv_YN = m_Activ_YN
    m_OrgCust_Info_TX = m_Cust_Info_TX
    m_OrgItemNum = m_ItemNum
    m_OrgItemTotal = m_ItemTotal
    m_OrgSaleTotal = m_SaleTotal
    m_OrgUsers_UserID = m_Users_UserID
    m_OrgCust_ID = m_Cust_ID
    m_OrgCard_No_TX = m_Card_No_TX
    m_OrgFullName = m_FullName
    m_OrgSale_Sts_CD = m_Sale_Sts_CD
    m_OrgPaymentTotal_NR = m_PaymentTotal_NR
    m_OrgStoreName = m_StoreName
    ' The base call comes after the copy. This method leaves the Old snapshot fields as they were.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Takes the snapshot only on the first call while not already editing, so nested calls keep the
  ''' earliest state. Example: with Total_NR at 10, call BeginEdit, set 20, call BeginEdit again,
  ''' set 30; CancelEdit then restores 10, not 20.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldSale_ID = m_Sale_ID
      m_OldStore_ID = m_Store_ID
      m_OldReg_Num_NR = m_Reg_Num_NR
      m_OldUser_ID = m_User_ID
      m_OldInvoice_ID = m_Invoice_ID
      m_OldPOS_Sale_NR = m_POS_Sale_NR
      m_OldTrans_DT = m_Trans_DT
      m_OldSale_DT = m_Sale_DT
      m_OldVoid_YN = m_Void_YN
      m_OldTotal_NR = m_Total_NR
      m_OldTrans_Complete_DT = m_Trans_Complete_DT
      m_OldTrans_UID = m_Trans_UID
      m_OldCreat_BY = m_Creat_BY
      m_OldCreat_DT = m_Creat_DT
      m_OldMod_BY = m_Mod_BY
      m_OldMod_DT = m_Mod_DT
      m_OldActiv_YN = m_Activ_YN
      m_OldCust_Info_TX = m_Cust_Info_TX
      m_OldItemNum = m_ItemNum
      m_OldItemTotal = m_ItemTotal
      m_OldSaleTotal = m_SaleTotal
      m_OldUsers_UserID = m_Users_UserID
      m_OldCust_ID = m_Cust_ID
      m_OldCard_No_TX = m_Card_No_TX
      m_OldFullName = m_FullName
      m_OldSale_Sts_CD = m_Sale_Sts_CD
      m_OldPaymentTotal_NR = m_PaymentTotal_NR
      m_OldStoreName = m_StoreName
    End If
    ' Set after the copy, so the guard above skips the copy on every later BeginEdit until
    ' CancelEdit clears the flag.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the snapshot only when in edit mode. The restore writes the fields directly rather
  ''' than through the setters, so no property-changed notification is raised for the rolled-back
  ''' values.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Sale_ID = m_OldSale_ID
      m_Store_ID = m_OldStore_ID
      m_Reg_Num_NR = m_OldReg_Num_NR
      m_User_ID = m_OldUser_ID
      m_Invoice_ID = m_OldInvoice_ID
      m_POS_Sale_NR = m_OldPOS_Sale_NR
      m_Trans_DT = m_OldTrans_DT
      m_Sale_DT = m_OldSale_DT
      m_Void_YN = m_OldVoid_YN
      m_Total_NR = m_OldTotal_NR
      m_Trans_Complete_DT = m_OldTrans_Complete_DT
      m_Trans_UID = m_OldTrans_UID
      m_Creat_BY = m_OldCreat_BY
      m_Creat_DT = m_OldCreat_DT
      m_Mod_BY = m_OldMod_BY
      m_Mod_DT = m_OldMod_DT
      m_Activ_YN = m_OldActiv_YN
      m_Cust_Info_TX = m_OldCust_Info_TX
      m_ItemNum = m_OldItemNum
      m_ItemTotal = m_OldItemTotal
      m_SaleTotal = m_OldSaleTotal
      m_Users_UserID = m_OldUsers_UserID
      m_Cust_ID = m_OldCust_ID
      m_Card_No_TX = m_OldCard_No_TX
      m_FullName = m_OldFullName
      m_Sale_Sts_CD = m_OldSale_Sts_CD
      m_PaymentTotal_NR = m_OldPaymentTotal_NR
      m_StoreName = m_OldStoreName
    End If
    ' This check runs whether or not an edit was active. A new object that has a parent list is
    ' removed from that list on any CancelEdit call.
    If m_NewObject Then
      If m_ParentList IsNot Nothing Then
        m_ParentList.Remove(Me)
      End If
    End If
    ' Cleared last, so the next BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub
#End Region

#Region " Public Properties "
  ''' <summary>
  ''' Plain field access with no change check and no notification, unlike the column properties
  ''' below.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  ' Key field
  Public Property Sale_ID() As Nullable(Of Decimal)
    Get
      ' Both paths give the same result. An empty field returns Nothing as Nullable(Of Decimal),
      ' and a filled one returns its value wrapped again.
      If Not m_Sale_ID.HasValue Then Return Nothing
      Return m_Sale_ID.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' A change is stored and notified in three cases: empty to filled, filled to empty, and
      ' filled to a different value. Empty to empty does nothing. The test uses Decimal value
      ' equality, so setting 1.00 over 1.0 counts as unchanged and the stored 1.0 keeps its scale.
      If Value.HasValue And m_Sale_ID.HasValue = False Then
        m_Sale_ID = Value
        NotifyPropertyChanged("Sale_ID")
      ElseIf m_Sale_ID.HasValue And Not Value.HasValue Then
        m_Sale_ID = Value
        NotifyPropertyChanged("Sale_ID")
      ElseIf Value.HasValue And m_Sale_ID.HasValue Then
        If Not Value.Equals(m_Sale_ID) Then
          m_Sale_ID = Value
          NotifyPropertyChanged("Sale_ID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Store_ID follows the same three-case rule as Sale_ID. Setting 7 over 7 is ignored, while
  ''' setting 8 over 7 stores 8 and notifies Store_ID.
  ''' </summary>
  Public Property Store_ID() As Nullable(Of Decimal)
    Get
      If Not m_Store_ID.HasValue Then Return Nothing
      Return m_Store_ID.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_Store_ID.HasValue = False Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf Value.HasValue And m_Store_ID.HasValue Then
        If Not Value.Equals(m_Store_ID) Then
          m_Store_ID = Value
          NotifyPropertyChanged("Store_ID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' The setter does no range or whole-number check, so a value such as 3.5 is stored as given.
  ''' </summary>
  Public Property Reg_Num_NR() As Nullable(Of Decimal)
    Get
      If Not m_Reg_Num_NR.HasValue Then Return Nothing
      Return m_Reg_Num_NR.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_Reg_Num_NR.HasValue = False Then
        m_Reg_Num_NR = Value
        NotifyPropertyChanged("Reg_Num_NR")
      ElseIf m_Reg_Num_NR.HasValue And Not Value.HasValue Then
        m_Reg_Num_NR = Value
        NotifyPropertyChanged("Reg_Num_NR")
      ElseIf Value.HasValue And m_Reg_Num_NR.HasValue Then
        If Not Value.Equals(m_Reg_Num_NR) Then
          m_Reg_Num_NR = Value
          NotifyPropertyChanged("Reg_Num_NR")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Kept apart from Users_UserID. Nothing in this class keeps the two in step, so they can differ
  ''' after separate assignments.
  ''' </summary>
  Public Property User_ID() As Nullable(Of Decimal)
    Get
      If Not m_User_ID.HasValue Then Return Nothing
      Return m_User_ID.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_User_ID.HasValue = False Then
        m_User_ID = Value
        NotifyPropertyChanged("User_ID")
      ElseIf m_User_ID.HasValue And Not Value.HasValue Then
        m_User_ID = Value
        NotifyPropertyChanged("User_ID")
      ElseIf Value.HasValue And m_User_ID.HasValue Then
        If Not Value.Equals(m_User_ID) Then
          m_User_ID = Value
          NotifyPropertyChanged("User_ID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Clearing works through the second branch. Setting Nothing over 1001 stores Nothing and
  ''' notifies, and the getter then returns Nothing.
  ''' </summary>
  Public Property Invoice_ID() As Nullable(Of Decimal)
    Get
      If Not m_Invoice_ID.HasValue Then Return Nothing
      Return m_Invoice_ID.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_Invoice_ID.HasValue = False Then
        m_Invoice_ID = Value
        NotifyPropertyChanged("Invoice_ID")
      ElseIf m_Invoice_ID.HasValue And Not Value.HasValue Then
        m_Invoice_ID = Value
        NotifyPropertyChanged("Invoice_ID")
      ElseIf Value.HasValue And m_Invoice_ID.HasValue Then
        If Not Value.Equals(m_Invoice_ID) Then
          m_Invoice_ID = Value
          NotifyPropertyChanged("Invoice_ID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Stored independently of the key. PkId reads Sale_ID, not this field.
  ''' </summary>
  Public Property POS_Sale_NR() As Nullable(Of Decimal)
    Get
      If Not m_POS_Sale_NR.HasValue Then Return Nothing
      Return m_POS_Sale_NR.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_POS_Sale_NR.HasValue = False Then
        m_POS_Sale_NR = Value
        NotifyPropertyChanged("POS_Sale_NR")
      ElseIf m_POS_Sale_NR.HasValue And Not Value.HasValue Then
        m_POS_Sale_NR = Value
        NotifyPropertyChanged("POS_Sale_NR")
      ElseIf Value.HasValue And m_POS_Sale_NR.HasValue Then
        If Not Value.Equals(m_POS_Sale_NR) Then
          m_POS_Sale_NR = Value
          NotifyPropertyChanged("POS_Sale_NR")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' DateTime equality compares ticks only. A value with the same ticks but a different Kind counts
  ''' as unchanged and is not stored.
  ''' </summary>
  Public Property Trans_DT() As Nullable(Of Date)
    Get
      If Not m_Trans_DT.HasValue Then Return Nothing
      Return m_Trans_DT.Value
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And m_Trans_DT.HasValue = False Then
        m_Trans_DT = Value
        NotifyPropertyChanged("Trans_DT")
      ElseIf m_Trans_DT.HasValue And Not Value.HasValue Then
        m_Trans_DT = Value
        NotifyPropertyChanged("Trans_DT")
      ElseIf Value.HasValue And m_Trans_DT.HasValue Then
        If Not Value.Equals(m_Trans_DT) Then
          m_Trans_DT = Value
          NotifyPropertyChanged("Trans_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Separate from Trans_DT and Trans_Complete_DT, and no ordering between the three dates is
  ''' enforced. A Sale_DT later than Trans_Complete_DT is accepted.
  ''' </summary>
  Public Property Sale_DT() As Nullable(Of Date)
    Get
      If Not m_Sale_DT.HasValue Then Return Nothing
      Return m_Sale_DT.Value
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And m_Sale_DT.HasValue = False Then
        m_Sale_DT = Value
        NotifyPropertyChanged("Sale_DT")
      ElseIf m_Sale_DT.HasValue And Not Value.HasValue Then
        m_Sale_DT = Value
        NotifyPropertyChanged("Sale_DT")
      ElseIf Value.HasValue And m_Sale_DT.HasValue Then
        If Not Value.Equals(m_Sale_DT) Then
          m_Sale_DT = Value
          NotifyPropertyChanged("Sale_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' String setters treat Nothing and the empty string as one empty state. Going from Nothing to ""
  ''' or back stores nothing and raises no notification, so the field keeps whichever of the two it
  ''' held. Comparison is ordinal and case-sensitive, so "y" over "Y" counts as a change. Any
  ''' non-empty text is accepted.
  ''' </summary>
  Public Property Void_YN() As String
    Get
      Return m_Void_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Void_YN) Then
        m_Void_YN = Value
        NotifyPropertyChanged("Void_YN")
      ElseIf Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(Value) Then
        m_Void_YN = Value
        NotifyPropertyChanged("Void_YN")
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Void_YN) Then
        If Not Value.Equals(m_Void_YN) Then
          m_Void_YN = Value
          NotifyPropertyChanged("Void_YN")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Zero is a value, not an empty state. Nothing to 0 stores and notifies Total_NR, while 0 to 0
  ''' does nothing.
  ''' </summary>
  Public Property Total_NR() As Nullable(Of Decimal)
    Get
      If Not m_Total_NR.HasValue Then Return Nothing
      Return m_Total_NR.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_Total_NR.HasValue = False Then
        m_Total_NR = Value
        NotifyPropertyChanged("Total_NR")
      ElseIf m_Total_NR.HasValue And Not Value.HasValue Then
        m_Total_NR = Value
        NotifyPropertyChanged("Total_NR")
      ElseIf Value.HasValue And m_Total_NR.HasValue Then
        If Not Value.Equals(m_Total_NR) Then
          m_Total_NR = Value
          NotifyPropertyChanged("Total_NR")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Assigning Nothing clears a stored date and notifies. Assigning Nothing when the field is
  ''' already empty is ignored.
  ''' </summary>
  Public Property Trans_Complete_DT() As Nullable(Of Date)
    Get
      If Not m_Trans_Complete_DT.HasValue Then Return Nothing
      Return m_Trans_Complete_DT.Value
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And m_Trans_Complete_DT.HasValue = False Then
        m_Trans_Complete_DT = Value
        NotifyPropertyChanged("Trans_Complete_DT")
      ElseIf m_Trans_Complete_DT.HasValue And Not Value.HasValue Then
        m_Trans_Complete_DT = Value
        NotifyPropertyChanged("Trans_Complete_DT")
      ElseIf Value.HasValue And m_Trans_Complete_DT.HasValue Then
        If Not Value.Equals(m_Trans_Complete_DT) Then
          m_Trans_Complete_DT = Value
          NotifyPropertyChanged("Trans_Complete_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Whitespace does not count as empty. Setting " " over Nothing stores it and notifies, and
  ''' setting "" over " " clears it through the second branch.
  ''' </summary>
  Public Property Trans_UID() As String
    Get
      Return m_Trans_UID
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Trans_UID) Then
        m_Trans_UID = Value
        NotifyPropertyChanged("Trans_UID")
      ElseIf Not String.IsNullOrEmpty(m_Trans_UID) And String.IsNullOrEmpty(Value) Then
        m_Trans_UID = Value
        NotifyPropertyChanged("Trans_UID")
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Trans_UID) Then
        If Not Value.Equals(m_Trans_UID) Then
          m_Trans_UID = Value
          NotifyPropertyChanged("Trans_UID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' No code in this class fills Creat_BY on its own. It changes only through this setter, the
  ''' constructor, LoadDataFromDto, GetClone or CancelEdit.
  ''' </summary>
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
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
        If Not Value.Equals(m_Creat_BY) Then
          m_Creat_BY = Value
          NotifyPropertyChanged("Creat_BY")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' The same date rules as Trans_DT apply. The setter does not stamp the current time; it stores
  ''' only what it is given.
  ''' </summary>
  Public Property Creat_DT() As Nullable(Of Date)
    Get
      If Not m_Creat_DT.HasValue Then Return Nothing
      Return m_Creat_DT.Value
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And m_Creat_DT.HasValue = False Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Value.HasValue And m_Creat_DT.HasValue Then
        If Not Value.Equals(m_Creat_DT) Then
          m_Creat_DT = Value
          NotifyPropertyChanged("Creat_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Not refreshed when other columns change. Setting Total_NR leaves Mod_BY as it was.
  ''' </summary>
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
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
        If Not Value.Equals(m_Mod_BY) Then
          m_Mod_BY = Value
          NotifyPropertyChanged("Mod_BY")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Like Mod_BY, this changes only when assigned directly or through a load, clone or CancelEdit.
  ''' Editing another column does not update it.
  ''' </summary>
  Public Property Mod_DT() As Nullable(Of Date)
    Get
      If Not m_Mod_DT.HasValue Then Return Nothing
      Return m_Mod_DT.Value
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And m_Mod_DT.HasValue = False Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Value.HasValue And m_Mod_DT.HasValue Then
        If Not Value.Equals(m_Mod_DT) Then
          m_Mod_DT = Value
          NotifyPropertyChanged("Mod_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' A value made only of spaces counts as non-empty here as well. Setting " " over "Y" is stored
  ''' and notified.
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
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
        If Not Value.Equals(m_Activ_YN) Then
          m_Activ_YN = Value
          NotifyPropertyChanged("Activ_YN")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' No length limit applies in this class. Whatever string is set is stored and later copied into
  ''' GetDto and GetClone unchanged.
  ''' </summary>
  Public Property Cust_Info_TX() As String
    Get
      Return m_Cust_Info_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Info_TX) Then
        m_Cust_Info_TX = Value
        NotifyPropertyChanged("Cust_Info_TX")
      ElseIf Not String.IsNullOrEmpty(m_Cust_Info_TX) And String.IsNullOrEmpty(Value) Then
        m_Cust_Info_TX = Value
        NotifyPropertyChanged("Cust_Info_TX")
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Cust_Info_TX) Then
        If Not Value.Equals(m_Cust_Info_TX) Then
          m_Cust_Info_TX = Value
          NotifyPropertyChanged("Cust_Info_TX")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Counts are held as Decimal with no whole-number check. Setting 2.5 over 2 counts as a change
  ''' and is stored.
  ''' </summary>
  Public Property ItemNum() As Nullable(Of Decimal)
    Get
      If Not m_ItemNum.HasValue Then Return Nothing
      Return m_ItemNum.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_ItemNum.HasValue = False Then
        m_ItemNum = Value
        NotifyPropertyChanged("ItemNum")
      ElseIf m_ItemNum.HasValue And Not Value.HasValue Then
        m_ItemNum = Value
        NotifyPropertyChanged("ItemNum")
      ElseIf Value.HasValue And m_ItemNum.HasValue Then
        If Not Value.Equals(m_ItemNum) Then
          m_ItemNum = Value
          NotifyPropertyChanged("ItemNum")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' The totals are stored independently. Nothing here computes one from another or checks that
  ''' they agree, so ItemTotal 40 with SaleTotal 45 is kept as given.
  ''' </summary>
  Public Property ItemTotal() As Nullable(Of Decimal)
    Get
      If Not m_ItemTotal.HasValue Then Return Nothing
      Return m_ItemTotal.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_ItemTotal.HasValue = False Then
        m_ItemTotal = Value
        NotifyPropertyChanged("ItemTotal")
      ElseIf m_ItemTotal.HasValue And Not Value.HasValue Then
        m_ItemTotal = Value
        NotifyPropertyChanged("ItemTotal")
      ElseIf Value.HasValue And m_ItemTotal.HasValue Then
        If Not Value.Equals(m_ItemTotal) Then
          m_ItemTotal = Value
          NotifyPropertyChanged("ItemTotal")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Not derived from ItemTotal or Total_NR. Each of the three is loaded, cloned and sent on its
  ''' own.
  ''' </summary>
  Public Property SaleTotal() As Nullable(Of Decimal)
    Get
      If Not m_SaleTotal.HasValue Then Return Nothing
      Return m_SaleTotal.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_SaleTotal.HasValue = False Then
        m_SaleTotal = Value
        NotifyPropertyChanged("SaleTotal")
      ElseIf m_SaleTotal.HasValue And Not Value.HasValue Then
        m_SaleTotal = Value
        NotifyPropertyChanged("SaleTotal")
      ElseIf Value.HasValue And m_SaleTotal.HasValue Then
        If Not Value.Equals(m_SaleTotal) Then
          m_SaleTotal = Value
          NotifyPropertyChanged("SaleTotal")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' No link to User_ID is enforced. Assigning one leaves the other unchanged.
  ''' </summary>
  Public Property Users_UserID() As Nullable(Of Decimal)
    Get
      If Not m_Users_UserID.HasValue Then Return Nothing
      Return m_Users_UserID.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_Users_UserID.HasValue = False Then
        m_Users_UserID = Value
        NotifyPropertyChanged("Users_UserID")
      ElseIf m_Users_UserID.HasValue And Not Value.HasValue Then
        m_Users_UserID = Value
        NotifyPropertyChanged("Users_UserID")
      ElseIf Value.HasValue And m_Users_UserID.HasValue Then
        If Not Value.Equals(m_Users_UserID) Then
          m_Users_UserID = Value
          NotifyPropertyChanged("Users_UserID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' An empty Cust_ID is an allowed state here. Nothing requires a customer, and GetDto copies
  ''' Nothing through as is.
  ''' </summary>
  Public Property Cust_ID() As Nullable(Of Decimal)
    Get
      If Not m_Cust_ID.HasValue Then Return Nothing
      Return m_Cust_ID.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_Cust_ID.HasValue = False Then
        m_Cust_ID = Value
        NotifyPropertyChanged("Cust_ID")
      ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
        m_Cust_ID = Value
        NotifyPropertyChanged("Cust_ID")
      ElseIf Value.HasValue And m_Cust_ID.HasValue Then
        If Not Value.Equals(m_Cust_ID) Then
          m_Cust_ID = Value
          NotifyPropertyChanged("Cust_ID")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Copied as-is into GetDto and GetClone like every other string column. The setter applies no
  ''' formatting or checks.
  ''' </summary>
  Public Property Card_No_TX() As String
    Get
      Return m_Card_No_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_No_TX) Then
        m_Card_No_TX = Value
        NotifyPropertyChanged("Card_No_TX")
      ElseIf Not String.IsNullOrEmpty(m_Card_No_TX) And String.IsNullOrEmpty(Value) Then
        m_Card_No_TX = Value
        NotifyPropertyChanged("Card_No_TX")
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Card_No_TX) Then
        If Not Value.Equals(m_Card_No_TX) Then
          m_Card_No_TX = Value
          NotifyPropertyChanged("Card_No_TX")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Stored as one string. Nothing here builds it from other fields or splits it.
  ''' </summary>
  Public Property FullName() As String
    Get
      Return m_FullName
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_FullName) Then
        m_FullName = Value
        NotifyPropertyChanged("FullName")
      ElseIf Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(Value) Then
        m_FullName = Value
        NotifyPropertyChanged("FullName")
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_FullName) Then
        If Not Value.Equals(m_FullName) Then
          m_FullName = Value
          NotifyPropertyChanged("FullName")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Any non-empty code is accepted; this class holds no list of allowed values. The same ordinal
  ''' comparison applies, so "c" over "C" counts as a change.
  ''' </summary>
  Public Property Sale_Sts_CD() As String
    Get
      Return m_Sale_Sts_CD
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sale_Sts_CD) Then
        m_Sale_Sts_CD = Value
        NotifyPropertyChanged("Sale_Sts_CD")
      ElseIf Not String.IsNullOrEmpty(m_Sale_Sts_CD) And String.IsNullOrEmpty(Value) Then
        m_Sale_Sts_CD = Value
        NotifyPropertyChanged("Sale_Sts_CD")
      ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Sale_Sts_CD) Then
        If Not Value.Equals(m_Sale_Sts_CD) Then
          m_Sale_Sts_CD = Value
          NotifyPropertyChanged("Sale_Sts_CD")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Not compared with SaleTotal or Total_NR here. A payment total of 50 against a sale total of 45
  ''' is kept as given.
  ''' </summary>
  Public Property PaymentTotal_NR() As Nullable(Of Decimal)
    Get
      If Not m_PaymentTotal_NR.HasValue Then Return Nothing
      Return m_PaymentTotal_NR.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_PaymentTotal_NR.HasValue = False Then
        m_PaymentTotal_NR = Value
        NotifyPropertyChanged("PaymentTotal_NR")
      ElseIf m_PaymentTotal_NR.HasValue And Not Value.HasValue Then
        m_PaymentTotal_NR = Value
        NotifyPropertyChanged("PaymentTotal_NR")
      ElseIf Value.HasValue And m_PaymentTotal_NR.HasValue Then
        If Not Value.Equals(m_PaymentTotal_NR) Then
          m_PaymentTotal_NR = Value
          NotifyPropertyChanged("PaymentTotal_NR")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the same nullable-decimal rules as Store_ID and is stored separately from it.
  ''' </summary>
  Public Property StoreName() As Nullable(Of Decimal)
    Get
      If Not m_StoreName.HasValue Then Return Nothing
      Return m_StoreName.Value
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And m_StoreName.HasValue = False Then
        m_StoreName = Value
        NotifyPropertyChanged("StoreName")
      ElseIf m_StoreName.HasValue And Not Value.HasValue Then
        m_StoreName = Value
        NotifyPropertyChanged("StoreName")
      ElseIf Value.HasValue And m_StoreName.HasValue Then
        If Not Value.Equals(m_StoreName) Then
          m_StoreName = Value
          NotifyPropertyChanged("StoreName")
        End If
      End If
    End Set
  End Property

#End Region

#Region " Original Values "
  ''' <summary>
  ''' Returns the field directly without the HasValue check used by the current-value getters; the
  ''' result is the same. Only AcceptChanges writes the value it returns.
  ''' </summary>
  Public ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgSale_ID
    End Get
  End Property

  Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgStore_ID
    End Get
  End Property

  Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgReg_Num_NR
    End Get
  End Property

  Public ReadOnly Property OriginalUser_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgUser_ID
    End Get
  End Property

  Public ReadOnly Property OriginalInvoice_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgInvoice_ID
    End Get
  End Property

  Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgPOS_Sale_NR
    End Get
  End Property

  Public ReadOnly Property OriginalTrans_DT() As Nullable(Of Date)
    Get
      Return m_OrgTrans_DT
    End Get
  End Property

  Public ReadOnly Property OriginalSale_DT() As Nullable(Of Date)
    Get
      Return m_OrgSale_DT
    End Get
  End Property

  ''' <summary>
  ''' Reflects exactly what Void_YN held at acceptance, which may be Nothing or "". AcceptChanges
  ''' copies the field without the setter's empty handling.
  ''' </summary>
  Public ReadOnly Property OriginalVoid_YN() As String
    Get
      Return m_OrgVoid_YN
    End Get
  End Property

  Public ReadOnly Property OriginalTotal_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgTotal_NR
    End Get
  End Property

  Public ReadOnly Property OriginalTrans_Complete_DT() As Nullable(Of Date)
    Get
      Return m_OrgTrans_Complete_DT
    End Get
  End Property

  Public ReadOnly Property OriginalTrans_UID() As String
    Get
      Return m_OrgTrans_UID
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

  Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
    Get
      Return m_OrgMod_DT
    End Get
  End Property

  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property

  Public ReadOnly Property OriginalCust_Info_TX() As String
    Get
      Return m_OrgCust_Info_TX
    End Get
  End Property

  Public ReadOnly Property OriginalItemNum() As Nullable(Of Decimal)
    Get
      Return m_OrgItemNum
    End Get
  End Property

  ''' <summary>
  ''' Comparing ItemTotal with this shows an edit that has not been accepted. Load 40 and set 42,
  ''' and the two differ until AcceptChanges makes both 42.
  ''' </summary>
  Public ReadOnly Property OriginalItemTotal() As Nullable(Of Decimal)
    Get
      Return m_OrgItemTotal
    End Get
  End Property

  Public ReadOnly Property OriginalSaleTotal() As Nullable(Of Decimal)
    Get
      Return m_OrgSaleTotal
    End Get
  End Property

  Public ReadOnly Property OriginalUsers_UserID() As Nullable(Of Decimal)
    Get
      Return m_OrgUsers_UserID
    End Get
  End Property

  Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgCust_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCard_No_TX() As String
    Get
      Return m_OrgCard_No_TX
    End Get
  End Property

  Public ReadOnly Property OriginalFullName() As String
    Get
      Return m_OrgFullName
    End Get
  End Property

  Public ReadOnly Property OriginalSale_Sts_CD() As String
    Get
      Return m_OrgSale_Sts_CD
    End Get
  End Property

  ''' <summary>
  ''' After CancelEdit, PaymentTotal_NR returns to the BeginEdit snapshot. That can differ from this
  ''' value if AcceptChanges ran during the edit: begin at 50, set 60, accept, then cancel gives
  ''' current 50 and original 60.
  ''' </summary>
  Public ReadOnly Property OriginalPaymentTotal_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgPaymentTotal_NR
    End Get
  End Property

  Public ReadOnly Property OriginalStoreName() As Nullable(Of Decimal)
    Get
      Return m_OrgStoreName
    End Get
  End Property

#End Region

#Region " Get PK ID for list manipulation "
  ''' <summary>
  ''' Boxes Sale_ID for list handling. An empty Sale_ID boxes to Nothing, so every object without a
  ''' key reports Nothing here.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Me.Sale_ID
    End Get
  End Property

#End Region

#Region " Data Transfer Object Load & Send "

  ''' <summary>
  ''' Loads and accepts in one step, so after this call the Original* properties equal the loaded
  ''' values.
  ''' </summary>
  Public Sub LoadDataFromDto(dto As PosCommon.dtoV_PosJournalLocator)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' dto must not be Nothing, because its members are read right after StartDataLoad. Columns go
  ''' through the property setters, so the same change rules apply: a column that already holds the
  ''' loaded value is left alone, and Nothing and "" are not swapped for each other. With Accept
  ''' False the Org fields keep their earlier values.
  ''' </summary>
  Public Sub LoadDataFromDto(dto As PosCommon.dtoV_PosJournalLocator, Accept As Boolean)
    StartDataLoad()
    m_Dto = dto
    ' The dto's identity and delete flag are taken over here, so GetDto can hand the same DtoGUID
    ' and IsDeleted back.
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Sale_ID = dto.Sale_ID
    Store_ID = dto.Store_ID
    Reg_Num_NR = dto.Reg_Num_NR
    User_ID = dto.User_ID
    Invoice_ID = dto.Invoice_ID
    POS_Sale_NR = dto.POS_Sale_NR
    Trans_DT = dto.Trans_DT
    Sale_DT = dto.Sale_DT
    Void_YN = dto.Void_YN
    Total_NR = dto.Total_NR
    Trans_Complete_DT = dto.Trans_Complete_DT
    Trans_UID = dto.Trans_UID
    Creat_BY = dto.Creat_BY
    Creat_DT = dto.Creat_DT
    Mod_BY = dto.Mod_BY
    Mod_DT = dto.Mod_DT
    Activ_YN = dto.Activ_YN
    Cust_Info_TX = dto.Cust_Info_TX
    ItemNum = dto.ItemNum
    ItemTotal = dto.ItemTotal
    SaleTotal = dto.SaleTotal
    Users_UserID = dto.Users_UserID
    Cust_ID = dto.Cust_ID
    Card_No_TX = dto.Card_No_TX
    FullName = dto.FullName
    Sale_Sts_CD = dto.Sale_Sts_CD
    PaymentTotal_NR = dto.PaymentTotal_NR
    StoreName = dto.StoreName
    ' Runs before AcceptChanges, so the accepted values are the completed load.
    EndDataLoad()
    If Accept Then AcceptChanges()
    ' Runs after acceptance, whether or not Accept was True.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new dto on each call rather than updating the one loaded earlier, and keeps it in
  ''' m_Dto. Values come from the getters, so empty nullables are copied as Nothing and strings
  ''' exactly as stored.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoV_PosJournalLocator
    m_Dto = New PosCommon.dtoV_PosJournalLocator
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence. An inserted object is sent with IsInserted True and HasChanges
    ' not set here. Only a non-inserted object with changes is flagged HasChanges.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Sale_ID = Sale_ID
    m_Dto.Store_ID = Store_ID
    m_Dto.Reg_Num_NR = Reg_Num_NR
    m_Dto.User_ID = User_ID
    m_Dto.Invoice_ID = Invoice_ID
    m_Dto.POS_Sale_NR = POS_Sale_NR
    m_Dto.Trans_DT = Trans_DT
    m_Dto.Sale_DT = Sale_DT
    m_Dto.Void_YN = Void_YN
    m_Dto.Total_NR = Total_NR
    m_Dto.Trans_Complete_DT = Trans_Complete_DT
    m_Dto.Trans_UID = Trans_UID
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Cust_Info_TX = Cust_Info_TX
    m_Dto.ItemNum = ItemNum
    m_Dto.ItemTotal = ItemTotal
    m_Dto.SaleTotal = SaleTotal
    m_Dto.Users_UserID = Users_UserID
    m_Dto.Cust_ID = Cust_ID
    m_Dto.Card_No_TX = Card_No_TX
    m_Dto.FullName = FullName
    m_Dto.Sale_Sts_CD = Sale_Sts_CD
    m_Dto.PaymentTotal_NR = PaymentTotal_NR
    m_Dto.StoreName = StoreName
    ' Child dtos are gathered after every column is filled and before the dto is returned.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Copies the values through the parameterless constructor and the setters, so each non-empty
  ''' column raises a notification on the new object. The copy gets a fresh DtoGUID but the same
  ''' Sale_ID, so its PkId matches the source. ParentList, IsDeleted, m_Dto and the Old and Org
  ''' values are not carried over, so the copy's Original* properties read Nothing.
  ''' </summary>
  Public Function GetClone() As V_PosJournalLocator
    ' The setters' empty handling applies to the copy. A source Void_YN of "" becomes Nothing in
    ' the copy, because setting "" over Nothing stores nothing.
    Return New V_PosJournalLocator() With {
      .DtoGUID = System.Guid.NewGuid(),
      .Sale_ID = Sale_ID,
      .Store_ID = Store_ID,
      .Reg_Num_NR = Reg_Num_NR,
      .User_ID = User_ID,
      .Invoice_ID = Invoice_ID,
      .POS_Sale_NR = POS_Sale_NR,
      .Trans_DT = Trans_DT,
      .Sale_DT = Sale_DT,
      .Void_YN = Void_YN,
      .Total_NR = Total_NR,
      .Trans_Complete_DT = Trans_Complete_DT,
      .Trans_UID = Trans_UID,
      .Creat_BY = Creat_BY,
      .Creat_DT = Creat_DT,
      .Mod_BY = Mod_BY,
      .Mod_DT = Mod_DT,
      .Activ_YN = Activ_YN,
      .Cust_Info_TX = Cust_Info_TX,
      .ItemNum = ItemNum,
      .ItemTotal = ItemTotal,
      .SaleTotal = SaleTotal,
      .Users_UserID = Users_UserID,
      .Cust_ID = Cust_ID,
      .Card_No_TX = Card_No_TX,
      .FullName = FullName,
      .Sale_Sts_CD = Sale_Sts_CD,
      .PaymentTotal_NR = PaymentTotal_NR,
      .StoreName = StoreName
    }
  End Function


#End Region

End Class
