' Holds one customer payment row as an editable business object whose nineteen data fields each
' exist in three copies: current values, a snapshot that BeginEdit takes for CancelEdit to
' restore, and an accepted baseline that AcceptChanges writes and the Original* properties expose.
' Data comes in through the field-by-field constructor or LoadDataFromDto, both of which write the
' backing fields directly without going through the setters. Data goes out through GetDto, which
' builds a fresh dtoV_CustomerPymtBalance from the property values. The property setters assign a
' value and call NotifyPropertyChanged only on a real change: nullable numbers and dates are
' compared by value, and strings treat Nothing and empty as the same. RunningTotal, Balance and
' UnappliedAmnt sit outside all of this, and PkId reports Pymt_ID.
Imports GalriVik
Imports PosCommon

Public Class V_CustomerPymtBalance
  Inherits BaseBizDataObject

  ''' <summary>
  ''' Starts at 0 and is a plain holder. It calls no change notification and is left out of
  ''' AcceptChanges, BeginEdit/CancelEdit, the DTO round trip and GetClone, so a value set here
  ''' lives only on this instance.
  ''' </summary>
  Private _RunningTotal As Decimal = 0

  Public Property RunningTotal As Decimal
    Get
      Return _RunningTotal
    End Get
    Set(value As Decimal)
      _RunningTotal = value
    End Set
  End Property

  ''' <summary>
  ''' Builds a display label from PymtType and appends the check number only when Check_TX is
  ''' neither Nothing nor empty. For example, PymtType "Check" with Check_TX "1042" gives "Check -
  ''' Check No: 1042", while an empty Check_TX returns PymtType unchanged.
  ''' </summary>
  Public ReadOnly Property PymtTypeWithCheckNo As String
    Get
      Dim PyTypeWChk As String = PymtType

      If Not String.IsNullOrEmpty(Check_TX) Then
        PyTypeWChk += (" - Check No: " + Check_TX)
      End If

      Return PyTypeWChk
    End Get
  End Property

  ''' <summary>
  ''' Like RunningTotal, these two nullable amounts are outside the edit, accept, DTO and clone
  ''' paths and stay Nothing until some caller assigns them.
  ''' </summary>
  Private m_Balance As System.Nullable(Of Decimal)
  Private m_UnappliedAmnt As System.Nullable(Of Decimal)
  Public Property Balance() As System.Nullable(Of Decimal)
    Get
      Return m_Balance
    End Get
    Set(value As System.Nullable(Of Decimal))
      m_Balance = value
    End Set
  End Property

  Public Property UnappliedAmnt() As System.Nullable(Of Decimal)
    Get
      Return m_UnappliedAmnt
    End Get
    Set(value As System.Nullable(Of Decimal))
      m_UnappliedAmnt = value
    End Set
  End Property

  ''' <summary>
  ''' Runs the base LoadNew before any field is touched. GetClone builds every copy through this
  ''' constructor.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Writes each argument straight into its backing field, so no setter comparison runs and
  ''' NotifyPropertyChanged is not called. LoadNew is not called, DtoGUID is not assigned, and the
  ''' Original* properties stay Nothing until AcceptChanges runs.
  ''' </summary>
  Public Sub New(ByVal nSale_ID As System.Nullable(Of Decimal), ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nAmnt_NR As System.Nullable(Of Decimal), ByVal nPymtType As String, ByVal nPay_DT As System.Nullable(Of Date), ByVal nCreat_DT As System.Nullable(Of Date), ByVal nReg_Num_NR As System.Nullable(Of Decimal), ByVal npos_sale_nr As System.Nullable(Of Decimal), ByVal nCard_No_TX As String, ByVal nRef_Sale_Pay_CD As String, ByVal nInvoice_ID As System.Nullable(Of Decimal), ByVal nPymt_ID As System.Nullable(Of Decimal), ByVal nInvoiceNo_TX As String, ByVal nPay_CD As String, ByVal nDoc_Num_TX As String, ByVal nRef_Customer_CD As String, ByVal nFullName As String, ByVal nActiv_YN As String, ByVal nCheck_TX As String)
    m_Sale_ID = nSale_ID
    m_Cust_ID = nCust_ID
    m_Amnt_NR = nAmnt_NR
    m_PymtType = nPymtType
    m_Pay_DT = nPay_DT
    m_Creat_DT = nCreat_DT
    m_Reg_Num_NR = nReg_Num_NR
    m_pos_sale_nr = npos_sale_nr
    m_Card_No_TX = nCard_No_TX
    m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
    m_Invoice_ID = nInvoice_ID
    m_Pymt_ID = nPymt_ID
    m_InvoiceNo_TX = nInvoiceNo_TX
    m_Pay_CD = nPay_CD
    m_Doc_Num_TX = nDoc_Num_TX
    m_Ref_Customer_CD = nRef_Customer_CD
    m_FullName = nFullName
    m_Activ_YN = nActiv_YN
    m_Check_TX = nCheck_TX
  End Sub

  ''' <summary>
  ''' Friend, so the owning collection in the same assembly can set this back-reference directly.
  ''' CancelEdit uses it to drop a new object from that list.
  ''' </summary>
  Friend m_ParentList As V_CustomerPymtBalanceCollection
  Public Property ParentList() As V_CustomerPymtBalanceCollection
    Get
      Return m_ParentList
    End Get
    Set(value As V_CustomerPymtBalanceCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Copies every current field into its m_Org counterpart, so the Original* properties report the
  ''' values as of the last accept. LoadDataFromDto calls this by default, which makes freshly
  ''' loaded values the baseline.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgSale_ID = m_Sale_ID
    m_OrgCust_ID = m_Cust_ID
    m_OrgAmnt_NR = m_Amnt_NR
    m_OrgPymtType = m_PymtType
    m_OrgPay_DT = m_Pay_DT
    m_OrgCreat_DT = m_Creat_DT
    m_OrgReg_Num_NR = m_Reg_Num_NR
    m_Orgpos_sale_nr = m_pos_sale_nr
    m_OrgCard_No_TX = m_Card_No_TX
    m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
    m_OrgInvoice_ID = m_Invoice_ID
    m_OrgPymt_ID = m_Pymt_ID
    m_OrgInvoiceNo_TX = m_InvoiceNo_TX
    m_OrgPay_CD = m_Pay_CD
    m_OrgDoc_Num_TX = m_Doc_Num_TX
    m_OrgRef_Customer_CD = m_Ref_Customer_CD
    m_OrgFullName = m_FullName
    m_OrgActiv_YN = m_Activ_YN
    m_OrgCheck_TX = m_Check_TX
    ' The base call comes after the copies, so the baseline is already updated when the base
    ' AcceptChanges runs.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Takes the snapshot only when no edit is in progress. A second BeginEdit before CancelEdit
  ''' therefore keeps the first snapshot, and a cancel returns to the state at the first call.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldSale_ID = m_Sale_ID
      m_OldCust_ID = m_Cust_ID
      m_OldAmnt_NR = m_Amnt_NR
      m_OldPymtType = m_PymtType
      m_OldPay_DT = m_Pay_DT
      m_OldCreat_DT = m_Creat_DT
      m_OldReg_Num_NR = m_Reg_Num_NR
      m_Oldpos_sale_nr = m_pos_sale_nr
      m_OldCard_No_TX = m_Card_No_TX
      m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
      m_OldInvoice_ID = m_Invoice_ID
      m_OldPymt_ID = m_Pymt_ID
      m_OldInvoiceNo_TX = m_InvoiceNo_TX
      m_OldPay_CD = m_Pay_CD
      m_OldDoc_Num_TX = m_Doc_Num_TX
      m_OldRef_Customer_CD = m_Ref_Customer_CD
      m_OldFullName = m_FullName
      m_OldActiv_YN = m_Activ_YN
      m_OldCheck_TX = m_Check_TX
    End If
    ' Set even when the snapshot was skipped, so the flag stays True across repeated BeginEdit
    ' calls.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the snapshot only if an edit was started. Without that guard the fields would take
  ''' whatever the m_Old fields held, which is Nothing before the first BeginEdit.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Sale_ID = m_OldSale_ID
      m_Cust_ID = m_OldCust_ID
      m_Amnt_NR = m_OldAmnt_NR
      m_PymtType = m_OldPymtType
      m_Pay_DT = m_OldPay_DT
      m_Creat_DT = m_OldCreat_DT
      m_Reg_Num_NR = m_OldReg_Num_NR
      m_pos_sale_nr = m_Oldpos_sale_nr
      m_Card_No_TX = m_OldCard_No_TX
      m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
      m_Invoice_ID = m_OldInvoice_ID
      m_Pymt_ID = m_OldPymt_ID
      m_InvoiceNo_TX = m_OldInvoiceNo_TX
      m_Pay_CD = m_OldPay_CD
      m_Doc_Num_TX = m_OldDoc_Num_TX
      m_Ref_Customer_CD = m_OldRef_Customer_CD
      m_FullName = m_OldFullName
      m_Activ_YN = m_OldActiv_YN
      m_Check_TX = m_OldCheck_TX
    End If
    ' This removal does not depend on m_Editing. A new object with a parent list is removed from
    ' it on any CancelEdit, even one with no prior BeginEdit.
    If (m_NewObject And (Not (m_ParentList) Is Nothing)) Then
      m_ParentList.Remove(Me)
    End If
    ' Cleared every time, so the next BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub

  ''' <summary>
  ''' Carried from the DTO in LoadDataFromDto and back out in GetDto. GetClone gives the copy a
  ''' newly generated Guid instead of this one.
  ''' </summary>
  Private m_DtoGUID As Guid
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property
  ''' <summary>
  ''' Holds the last DTO this object loaded from or built. Each GetDto call replaces it with a new
  ''' instance.
  ''' </summary>
  Private m_Dto As dtoV_CustomerPymtBalance

  ''' <summary>
  ''' Current values, read and written by the public properties and the DTO methods.
  ''' </summary>
  Private m_Sale_ID As System.Nullable(Of Decimal)
  Private m_Cust_ID As System.Nullable(Of Decimal)
  Private m_Amnt_NR As System.Nullable(Of Decimal)
  Private m_PymtType As String
  Private m_Pay_DT As System.Nullable(Of Date)
  Private m_Creat_DT As System.Nullable(Of Date)
  Private m_Reg_Num_NR As System.Nullable(Of Decimal)
  Private m_pos_sale_nr As System.Nullable(Of Decimal)
  Private m_Card_No_TX As String
  Private m_Ref_Sale_Pay_CD As String
  Private m_Invoice_ID As System.Nullable(Of Decimal)
  Private m_Pymt_ID As System.Nullable(Of Decimal)
  Private m_InvoiceNo_TX As String
  Private m_Pay_CD As String
  Private m_Doc_Num_TX As String
  Private m_Ref_Customer_CD As String
  Private m_FullName As String
  Private m_Activ_YN As String
  Private m_Check_TX As String

  ''' <summary>
  ''' Edit snapshot, written by BeginEdit and read back only by CancelEdit.
  ''' </summary>
  Private m_OldSale_ID As System.Nullable(Of Decimal)
  Private m_OldCust_ID As System.Nullable(Of Decimal)
  Private m_OldAmnt_NR As System.Nullable(Of Decimal)
  Private m_OldPymtType As String
  Private m_OldPay_DT As System.Nullable(Of Date)
  Private m_OldCreat_DT As System.Nullable(Of Date)
  Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
  Private m_Oldpos_sale_nr As System.Nullable(Of Decimal)
  Private m_OldCard_No_TX As String
  Private m_OldRef_Sale_Pay_CD As String
  Private m_OldInvoice_ID As System.Nullable(Of Decimal)
  Private m_OldPymt_ID As System.Nullable(Of Decimal)
  Private m_OldInvoiceNo_TX As String
  Private m_OldPay_CD As String
  Private m_OldDoc_Num_TX As String
  Private m_OldRef_Customer_CD As String
  Private m_OldFullName As String
  Private m_OldActiv_YN As String
  Private m_OldCheck_TX As String

  ''' <summary>
  ''' Accepted baseline, written only by AcceptChanges and exposed read-only through the Original*
  ''' properties.
  ''' </summary>
  Private m_OrgSale_ID As System.Nullable(Of Decimal)
  Private m_OrgCust_ID As System.Nullable(Of Decimal)
  Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
  Private m_OrgPymtType As String
  Private m_OrgPay_DT As System.Nullable(Of Date)
  Private m_OrgCreat_DT As System.Nullable(Of Date)
  Private m_OrgReg_Num_NR As System.Nullable(Of Decimal)
  Private m_Orgpos_sale_nr As System.Nullable(Of Decimal)
  Private m_OrgCard_No_TX As String
  Private m_OrgRef_Sale_Pay_CD As String
  Private m_OrgInvoice_ID As System.Nullable(Of Decimal)
  Private m_OrgPymt_ID As System.Nullable(Of Decimal)
  Private m_OrgInvoiceNo_TX As String
  Private m_OrgPay_CD As String
  Private m_OrgDoc_Num_TX As String
  Private m_OrgRef_Customer_CD As String
  Private m_OrgFullName As String
  Private m_OrgActiv_YN As String
  Private m_OrgCheck_TX As String

  Public Property Sale_ID() As System.Nullable(Of Decimal)
    Get
      ' Returns Nothing when unset and otherwise a Nullable holding the same value, which gives
      ' the same result as returning the field itself.
      If (Not m_Sale_ID.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Decimal)(m_Sale_ID.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' Three branches cover the real changes: Nothing to a value, a value to Nothing, and two
      ' different values. Setting Nothing over Nothing, or an equal value, matches no branch, so
      ' nothing is assigned or notified. Equality is numeric: with 5.00 stored, assigning 5.0
      ' counts as equal and the stored 5.00 keeps its scale.
      If (value.HasValue And (Not m_Sale_ID.HasValue)) Then
        m_Sale_ID = value
        NotifyPropertyChanged("Sale_ID")
      ElseIf ((Not value.HasValue) And m_Sale_ID.HasValue) Then
        m_Sale_ID = value
        NotifyPropertyChanged("Sale_ID")
      ElseIf (value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not value.Equals(m_Sale_ID)) Then
        m_Sale_ID = value
        NotifyPropertyChanged("Sale_ID")
      End If
    End Set
  End Property

  Public Property Cust_ID() As System.Nullable(Of Decimal)
    Get
      If (Not m_Cust_ID.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Decimal)(m_Cust_ID.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' Same three-way change test as Sale_ID; each nullable numeric and date property in this
      ' class uses it.
      If (value.HasValue And (Not m_Cust_ID.HasValue)) Then
        m_Cust_ID = value
        NotifyPropertyChanged("Cust_ID")
      ElseIf ((Not value.HasValue) And m_Cust_ID.HasValue) Then
        m_Cust_ID = value
        NotifyPropertyChanged("Cust_ID")
      ElseIf (value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not value.Equals(m_Cust_ID)) Then
        m_Cust_ID = value
        NotifyPropertyChanged("Cust_ID")
      End If
    End Set
  End Property

  Public Property Amnt_NR() As System.Nullable(Of Decimal)
    Get
      If (Not m_Amnt_NR.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Decimal)(m_Amnt_NR.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' An amount of 0 is a value, not Nothing, so going from Nothing to 0 takes the first branch
      ' and notifies.
      If (value.HasValue And (Not m_Amnt_NR.HasValue)) Then
        m_Amnt_NR = value
        NotifyPropertyChanged("Amnt_NR")
      ElseIf ((Not value.HasValue) And m_Amnt_NR.HasValue) Then
        m_Amnt_NR = value
        NotifyPropertyChanged("Amnt_NR")
      ElseIf (value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR)) Then
        m_Amnt_NR = value
        NotifyPropertyChanged("Amnt_NR")
      End If
    End Set
  End Property

  Public Property PymtType() As String
    Get
      Return m_PymtType
    End Get
    Set(ByVal value As String)
      ' String setters test emptiness with IsNullOrEmpty, so Nothing and "" are one state.
      ' Assigning "" over Nothing, or Nothing over "", matches no branch and the stored form stays
      ' as it was. The last branch uses String.Equals, which is ordinal and case-sensitive, so
      ' "Cash" to "cash" counts as a change. Each string property below follows this rule.
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PymtType)) Then
        m_PymtType = value
        NotifyPropertyChanged("PymtType")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_PymtType)) Then
        m_PymtType = value
        NotifyPropertyChanged("PymtType")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PymtType) AndAlso Not value.Equals(m_PymtType)) Then
        m_PymtType = value
        NotifyPropertyChanged("PymtType")
      End If
    End Set
  End Property

  Public Property Pay_DT() As System.Nullable(Of Date)
    Get
      If (Not m_Pay_DT.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Date)(m_Pay_DT.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      ' Date equality compares the full timestamp, so two values on the same day that differ only
      ' in time of day count as a change.
      If (value.HasValue And (Not m_Pay_DT.HasValue)) Then
        m_Pay_DT = value
        NotifyPropertyChanged("Pay_DT")
      ElseIf ((Not value.HasValue) And m_Pay_DT.HasValue) Then
        m_Pay_DT = value
        NotifyPropertyChanged("Pay_DT")
      ElseIf (value.HasValue AndAlso m_Pay_DT.HasValue AndAlso Not value.Equals(m_Pay_DT)) Then
        m_Pay_DT = value
        NotifyPropertyChanged("Pay_DT")
      End If
    End Set
  End Property

  Public Property Creat_DT() As System.Nullable(Of Date)
    Get
      If (Not m_Creat_DT.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Date)(m_Creat_DT.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      If (value.HasValue And (Not m_Creat_DT.HasValue)) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf ((Not value.HasValue) And m_Creat_DT.HasValue) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT)) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
    Get
      If (Not m_Reg_Num_NR.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Decimal)(m_Reg_Num_NR.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      If (value.HasValue And (Not m_Reg_Num_NR.HasValue)) Then
        m_Reg_Num_NR = value
        NotifyPropertyChanged("Reg_Num_NR")
      ElseIf ((Not value.HasValue) And m_Reg_Num_NR.HasValue) Then
        m_Reg_Num_NR = value
        NotifyPropertyChanged("Reg_Num_NR")
      ElseIf (value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not value.Equals(m_Reg_Num_NR)) Then
        m_Reg_Num_NR = value
        NotifyPropertyChanged("Reg_Num_NR")
      End If
    End Set
  End Property

  Public Property pos_sale_nr() As System.Nullable(Of Decimal)
    Get
      If (Not m_pos_sale_nr.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Decimal)(m_pos_sale_nr.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      If (value.HasValue And (Not m_pos_sale_nr.HasValue)) Then
        m_pos_sale_nr = value
        NotifyPropertyChanged("pos_sale_nr")
      ElseIf ((Not value.HasValue) And m_pos_sale_nr.HasValue) Then
        m_pos_sale_nr = value
        NotifyPropertyChanged("pos_sale_nr")
      ElseIf (value.HasValue AndAlso m_pos_sale_nr.HasValue AndAlso Not value.Equals(m_pos_sale_nr)) Then
        m_pos_sale_nr = value
        NotifyPropertyChanged("pos_sale_nr")
      End If
    End Set
  End Property

  Public Property Card_No_TX() As String
    Get
      Return m_Card_No_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_No_TX)) Then
        m_Card_No_TX = value
        NotifyPropertyChanged("Card_No_TX")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Card_No_TX)) Then
        m_Card_No_TX = value
        NotifyPropertyChanged("Card_No_TX")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Card_No_TX) AndAlso Not value.Equals(m_Card_No_TX)) Then
        m_Card_No_TX = value
        NotifyPropertyChanged("Card_No_TX")
      End If
    End Set
  End Property

  Public Property Ref_Sale_Pay_CD() As String
    Get
      Return m_Ref_Sale_Pay_CD
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) Then
        m_Ref_Sale_Pay_CD = value
        NotifyPropertyChanged("Ref_Sale_Pay_CD")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) Then
        m_Ref_Sale_Pay_CD = value
        NotifyPropertyChanged("Ref_Sale_Pay_CD")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not value.Equals(m_Ref_Sale_Pay_CD)) Then
        m_Ref_Sale_Pay_CD = value
        NotifyPropertyChanged("Ref_Sale_Pay_CD")
      End If
    End Set
  End Property

  Public Property Invoice_ID() As System.Nullable(Of Decimal)
    Get
      If (Not m_Invoice_ID.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Decimal)(m_Invoice_ID.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      If (value.HasValue And (Not m_Invoice_ID.HasValue)) Then
        m_Invoice_ID = value
        NotifyPropertyChanged("Invoice_ID")
      ElseIf ((Not value.HasValue) And m_Invoice_ID.HasValue) Then
        m_Invoice_ID = value
        NotifyPropertyChanged("Invoice_ID")
      ElseIf (value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso Not value.Equals(m_Invoice_ID)) Then
        m_Invoice_ID = value
        NotifyPropertyChanged("Invoice_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Pymt_ID also serves as PkId, so changing it changes the key this object reports.
  ''' </summary>
  Public Property Pymt_ID() As System.Nullable(Of Decimal)
    Get
      If (Not m_Pymt_ID.HasValue) Then
        Return Nothing
      End If
      Return New System.Nullable(Of Decimal)(m_Pymt_ID.Value)
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      If (value.HasValue And (Not m_Pymt_ID.HasValue)) Then
        m_Pymt_ID = value
        NotifyPropertyChanged("Pymt_ID")
      ElseIf ((Not value.HasValue) And m_Pymt_ID.HasValue) Then
        m_Pymt_ID = value
        NotifyPropertyChanged("Pymt_ID")
      ElseIf (value.HasValue AndAlso m_Pymt_ID.HasValue AndAlso Not value.Equals(m_Pymt_ID)) Then
        m_Pymt_ID = value
        NotifyPropertyChanged("Pymt_ID")
      End If
    End Set
  End Property

  Public Property InvoiceNo_TX() As String
    Get
      Return m_InvoiceNo_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_InvoiceNo_TX)) Then
        m_InvoiceNo_TX = value
        NotifyPropertyChanged("InvoiceNo_TX")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_InvoiceNo_TX)) Then
        m_InvoiceNo_TX = value
        NotifyPropertyChanged("InvoiceNo_TX")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not value.Equals(m_InvoiceNo_TX)) Then
        m_InvoiceNo_TX = value
        NotifyPropertyChanged("InvoiceNo_TX")
      End If
    End Set
  End Property

  Public Property Pay_CD() As String
    Get
      Return m_Pay_CD
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Pay_CD)) Then
        m_Pay_CD = value
        NotifyPropertyChanged("Pay_CD")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Pay_CD)) Then
        m_Pay_CD = value
        NotifyPropertyChanged("Pay_CD")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Pay_CD) AndAlso Not value.Equals(m_Pay_CD)) Then
        m_Pay_CD = value
        NotifyPropertyChanged("Pay_CD")
      End If
    End Set
  End Property

  Public Property Doc_Num_TX() As String
    Get
      Return m_Doc_Num_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Doc_Num_TX)) Then
        m_Doc_Num_TX = value
        NotifyPropertyChanged("Doc_Num_TX")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Doc_Num_TX)) Then
        m_Doc_Num_TX = value
        NotifyPropertyChanged("Doc_Num_TX")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Doc_Num_TX) AndAlso Not value.Equals(m_Doc_Num_TX)) Then
        m_Doc_Num_TX = value
        NotifyPropertyChanged("Doc_Num_TX")
      End If
    End Set
  End Property

  Public Property Ref_Customer_CD() As String
    Get
      Return m_Ref_Customer_CD
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Customer_CD)) Then
        m_Ref_Customer_CD = value
        NotifyPropertyChanged("Ref_Customer_CD")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_Customer_CD)) Then
        m_Ref_Customer_CD = value
        NotifyPropertyChanged("Ref_Customer_CD")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Customer_CD) AndAlso Not value.Equals(m_Ref_Customer_CD)) Then
        m_Ref_Customer_CD = value
        NotifyPropertyChanged("Ref_Customer_CD")
      End If
    End Set
  End Property

  Public Property FullName() As String
    Get
      Return m_FullName
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_FullName)) Then
        m_FullName = value
        NotifyPropertyChanged("FullName")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_FullName)) Then
        m_FullName = value
        NotifyPropertyChanged("FullName")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso Not value.Equals(m_FullName)) Then
        m_FullName = value
        NotifyPropertyChanged("FullName")
      End If
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Activ_YN)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  Public Property Check_TX() As String
    Get
      Return m_Check_TX
    End Get
    Set(ByVal value As String)
      ' A change here also changes what PymtTypeWithCheckNo returns, but only "Check_TX" is passed
      ' to NotifyPropertyChanged.
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Check_TX)) Then
        m_Check_TX = value
        NotifyPropertyChanged("Check_TX")
      ElseIf (String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Check_TX)) Then
        m_Check_TX = value
        NotifyPropertyChanged("Check_TX")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Check_TX) AndAlso Not value.Equals(m_Check_TX)) Then
        m_Check_TX = value
        NotifyPropertyChanged("Check_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Reads the baseline field directly, so it reports Nothing until AcceptChanges, or
  ''' LoadDataFromDto with Accept set, has run.
  ''' </summary>
  Public ReadOnly Property OriginalSale_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgSale_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgCust_ID
    End Get
  End Property

  Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
    Get
      Return m_OrgAmnt_NR
    End Get
  End Property

  Public ReadOnly Property OriginalPymtType() As String
    Get
      Return m_OrgPymtType
    End Get
  End Property

  Public ReadOnly Property OriginalPay_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgPay_DT
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalReg_Num_NR() As System.Nullable(Of Decimal)
    Get
      Return m_OrgReg_Num_NR
    End Get
  End Property

  Public ReadOnly Property Originalpos_sale_nr() As System.Nullable(Of Decimal)
    Get
      Return m_Orgpos_sale_nr
    End Get
  End Property

  Public ReadOnly Property OriginalCard_No_TX() As String
    Get
      Return m_OrgCard_No_TX
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
    Get
      Return m_OrgRef_Sale_Pay_CD
    End Get
  End Property

  Public ReadOnly Property OriginalInvoice_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgInvoice_ID
    End Get
  End Property

  Public ReadOnly Property OriginalPymt_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgPymt_ID
    End Get
  End Property

  Public ReadOnly Property OriginalInvoiceNo_TX() As String
    Get
      Return m_OrgInvoiceNo_TX
    End Get
  End Property

  Public ReadOnly Property OriginalPay_CD() As String
    Get
      Return m_OrgPay_CD
    End Get
  End Property

  Public ReadOnly Property OriginalDoc_Num_TX() As String
    Get
      Return m_OrgDoc_Num_TX
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Customer_CD() As String
    Get
      Return m_OrgRef_Customer_CD
    End Get
  End Property

  Public ReadOnly Property OriginalFullName() As String
    Get
      Return m_OrgFullName
    End Get
  End Property

  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property

  Public ReadOnly Property OriginalCheck_TX() As String
    Get
      Return m_OrgCheck_TX
    End Get
  End Property

  ''' <summary>
  ''' Returns Pymt_ID boxed as Object; when Pymt_ID has no value, the boxed result is Nothing.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Pymt_ID
    End Get
  End Property

  ''' <summary>
  ''' Convenience overload that always takes the loaded values as the new baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerPymtBalance)
    LoadDataFromDto(dto, True)
  End Sub


  ''' <summary>
  ''' The load runs between StartDataLoad and EndDataLoad and assigns backing fields directly, so no
  ''' setter comparison or notification happens for any field.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerPymtBalance, ByVal Accept As Boolean)
    ' A Nothing dto throws a NullReferenceException at the first member read, after StartDataLoad
    ' has already been called.
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    m_Sale_ID = dto.Sale_ID
    m_Cust_ID = dto.Cust_ID
    m_Amnt_NR = dto.Amnt_NR
    m_PymtType = dto.PymtType
    m_Pay_DT = dto.Pay_DT
    m_Creat_DT = dto.Creat_DT
    m_Reg_Num_NR = dto.Reg_Num_NR
    m_pos_sale_nr = dto.pos_sale_nr
    m_Card_No_TX = dto.Card_No_TX
    m_Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
    m_Invoice_ID = dto.Invoice_ID
    m_Pymt_ID = dto.Pymt_ID
    m_InvoiceNo_TX = dto.InvoiceNo_TX
    m_Pay_CD = dto.Pay_CD
    m_Doc_Num_TX = dto.Doc_Num_TX
    m_Ref_Customer_CD = dto.Ref_Customer_CD
    m_FullName = dto.FullName
    m_Activ_YN = dto.Activ_YN
    m_Check_TX = dto.Check_TX

    EndDataLoad()
    ' With Accept set, AcceptChanges runs after EndDataLoad, so the Original* values equal the
    ' loaded ones. With Accept False, the baseline keeps its earlier values and the loaded data is
    ' compared against whatever was accepted before.
    If Accept Then
      AcceptChanges()
    End If
    ' Child DTOs are loaded last, after the baseline step, whatever the value of Accept.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new DTO on every call, stores it in m_Dto and reads each value through the property
  ''' getters.
  ''' </summary>
  Public Function GetDto() As dtoV_CustomerPymtBalance
    m_Dto = New dtoV_CustomerPymtBalance
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence: an inserted object is flagged only as inserted, HasChanges is
    ' flagged only for an object that is not inserted, and when neither holds, neither flag is set
    ' here.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Sale_ID = Sale_ID
    m_Dto.Cust_ID = Cust_ID
    m_Dto.Amnt_NR = Amnt_NR
    m_Dto.PymtType = PymtType
    m_Dto.Pay_DT = Pay_DT
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Reg_Num_NR = Reg_Num_NR
    m_Dto.pos_sale_nr = pos_sale_nr
    m_Dto.Card_No_TX = Card_No_TX
    m_Dto.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
    m_Dto.Invoice_ID = Invoice_ID
    m_Dto.Pymt_ID = Pymt_ID
    m_Dto.InvoiceNo_TX = InvoiceNo_TX
    m_Dto.Pay_CD = Pay_CD
    m_Dto.Doc_Num_TX = Doc_Num_TX
    m_Dto.Ref_Customer_CD = Ref_Customer_CD
    m_Dto.FullName = FullName
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Check_TX = Check_TX
    ' Child DTOs are gathered after all scalar fields are copied and before the DTO is returned.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Builds the copy through the parameterless constructor and the property setters, so each
  ''' non-empty value passes the change test and calls NotifyPropertyChanged on the copy. The copy
  ''' gets a new DtoGUID but the same Pymt_ID, so its PkId matches the source. IsDeleted,
  ''' ParentList, RunningTotal, Balance, UnappliedAmnt and the Original* baseline are not copied.
  ''' Because the setters treat Nothing and "" as equal, a source string of "" arrives on the copy
  ''' as Nothing.
  ''' </summary>
  Public Function GetClone() As V_CustomerPymtBalance
    Return New V_CustomerPymtBalance With {
      .DtoGUID = System.Guid.NewGuid(),
      .Sale_ID = Me.Sale_ID,
      .Cust_ID = Me.Cust_ID,
      .Amnt_NR = Me.Amnt_NR,
      .PymtType = Me.PymtType,
      .Pay_DT = Me.Pay_DT,
      .Creat_DT = Me.Creat_DT,
      .Reg_Num_NR = Me.Reg_Num_NR,
      .pos_sale_nr = Me.pos_sale_nr,
      .Card_No_TX = Me.Card_No_TX,
      .Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD,
      .Invoice_ID = Me.Invoice_ID,
      .Pymt_ID = Me.Pymt_ID,
      .InvoiceNo_TX = Me.InvoiceNo_TX,
      .Pay_CD = Me.Pay_CD,
      .Doc_Num_TX = Me.Doc_Num_TX,
      .Ref_Customer_CD = Me.Ref_Customer_CD,
      .FullName = Me.FullName,
      .Activ_YN = Me.Activ_YN,
      .Check_TX = Me.Check_TX
      }
  End Function

End Class
