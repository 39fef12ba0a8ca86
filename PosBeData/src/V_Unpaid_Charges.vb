' Holds one unpaid-charge row as an editable, change-notifying business object with nineteen
' column values, each kept in three copies. The three copies are the current value, a pre-edit
' snapshot taken by BeginEdit and restored by CancelEdit, and an accepted baseline that
' AcceptChanges refreshes and the read-only Original properties expose. Values arrive through
' LoadDataFromDto, which pushes each DTO field through the property setters and by default accepts
' them. They leave through GetDto, which builds a new DTO marked as inserted or changed. A few
' extra properties, such as Selected, ApplyAmount and the computed InvoiceBalance, hold state that
' never reaches the DTO, the edit snapshot or the clone.
Imports PosCommon
Imports GalriVik
Imports System.ComponentModel

Public Class V_Unpaid_Charges
    Inherits BaseBizDataObject

#Region " Variables "
    ''' <summary>
    ''' Backing field for ApplyAmount. BeginEdit, CancelEdit, AcceptChanges, the DTO methods and
    ''' GetClone never touch it, so it keeps whatever value was last assigned.
    ''' </summary>
    Private m_ApplyAmount As Decimal
    Private m_InvoiceBalance As Decimal
    ''' <summary>
    ''' DueDate, FinanceCharge, TransactionNR and RunningTotal are plain auto-properties with no
    ''' change notification. They are separate from the Due_DT column and are not copied to or from
    ''' the DTO.
    ''' </summary>
    Public Property DueDate As Date?
    Public Property FinanceCharge As Decimal
    Public Property TransactionNR As String
    Public Property RunningTotal As Decimal
    ''' <summary>
    ''' Computed on every read from the two column values, so it always reflects the current
    ''' Invoice_Total_NR and Payments_NR. Example: a total of 150 with payments of -40 or 40 gives
    ''' 150 - 40 = 110. A missing total counts as 0, so payments of 25 alone give -25.
    ''' </summary>
    Public ReadOnly Property InvoiceBalance As Decimal
        Get
            ' Math.Abs makes the stored sign of the payments irrelevant, and GetValueOrDefault
            ' turns a missing payment amount into 0.
            Dim values As Decimal = Math.Abs(Payments_NR.GetValueOrDefault)
            Return Invoice_Total_NR.GetValueOrDefault - values
        End Get
    End Property
    Private m_Selected As Boolean = False
    ''' <summary>
    ''' Raises no property-changed notification, so a binding that must react to selection changes
    ''' cannot rely on this setter.
    ''' </summary>
    Public Property Selected As Boolean
        Get
            Return m_Selected
        End Get
        Set(value As Boolean)
            m_Selected = value
        End Set
    End Property
    ''' <summary>
    ''' Auto-property with no notification; it is kept outside the DTO and the edit snapshots.
    ''' </summary>
    Public Property Status As String

    ''' <summary>
    ''' Unlike the column setters, this one notifies on every assignment, even when the new amount
    ''' equals the old one.
    ''' </summary>
    Public Property ApplyAmount As Decimal
        Get
            Return m_ApplyAmount
        End Get
        Set(value As Decimal)
            m_ApplyAmount = value
            Me.NotifyPropertyChanged("ApplyAmount")
        End Set
    End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Starts the object through the inherited LoadNew. GetClone relies on this constructor before
    ''' it assigns values through the setters.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes straight to the backing fields, so no change notifications fire and the Original
    ''' baseline stays empty until AcceptChanges is called. LoadNew is not called on this path.
    ''' </summary>
    Public Sub New(ByVal nPymt_ID As Decimal?, ByVal nCust_ID As Decimal?, ByVal nSale_Sale_ID As Decimal?, ByVal nInvoiceNo_TX As String, ByVal nInvoice_DT As Date?, ByVal nInvoice_ID As Decimal?, ByVal nStore_ID As Decimal?, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_By As String, ByVal nActiv_YN As String, ByVal nSale_ID As Decimal?, ByVal nInvoice_Total_NR As Decimal?, ByVal nPayments_NR As Decimal?, ByVal nDue_DT As Date?, ByVal nTerm_Days_NR As Decimal?, ByVal nFullName As String, ByVal nFinance_Charge_DT As Date?)
        m_Pymt_ID = nPymt_ID
        m_Cust_ID = nCust_ID
        m_Sale_Sale_ID = nSale_Sale_ID
        m_InvoiceNo_TX = nInvoiceNo_TX
        m_Invoice_DT = nInvoice_DT
        m_Invoice_ID = nInvoice_ID
        m_Store_ID = nStore_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_By = nMod_By
        m_Activ_YN = nActiv_YN
        m_Sale_ID = nSale_ID
        m_Invoice_Total_NR = nInvoice_Total_NR
        m_Payments_NR = nPayments_NR
        m_Due_DT = nDue_DT
        m_Term_Days_NR = nTerm_Days_NR
        m_FullName = nFullName
        m_Finance_Charge_DT = nFinance_Charge_DT
    End Sub

#End Region

#Region " Member Variables "
    ''' <summary>
    ''' Identity carried between this object and its DTO. LoadDataFromDto copies it in, GetDto
    ''' copies it out, and GetClone replaces it with a new Guid.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently loaded or built. GetDto overwrites it with a new instance on
    ''' every call.
    ''' </summary>
    Private m_Dto As dtoV_Unpaid_Charges

    ''' <summary>
    ''' Current column values. The constructor and CancelEdit write them directly; every other path
    ''' goes through the property setters.
    ''' </summary>
    Private m_Pymt_ID As Decimal?
    Private m_Cust_ID As Decimal?
    Private m_Sale_Sale_ID As Decimal?
    Private m_InvoiceNo_TX As String
    Private m_Invoice_DT As Date?
    Private m_Invoice_ID As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_By As String
    Private m_Activ_YN As String
    Private m_Sale_ID As Decimal?
    Private m_Invoice_Total_NR As Decimal?
    Private m_Payments_NR As Decimal?
    Private m_Due_DT As Date?
    Private m_Term_Days_NR As Decimal?
    Private m_FullName As String
    Private m_Finance_Charge_DT As Date?

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit call and copied back by CancelEdit. It is separate
    ''' from the Org baseline that AcceptChanges maintains.
    ''' </summary>
    Private m_OldPymt_ID As Decimal?
    Private m_OldCust_ID As Decimal?
    Private m_OldSale_Sale_ID As Decimal?
    Private m_OldInvoiceNo_TX As String
    Private m_OldInvoice_DT As Date?
    Private m_OldInvoice_ID As Decimal?
    Private m_OldStore_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_By As String
    Private m_OldActiv_YN As String
    Private m_OldSale_ID As Decimal?
    Private m_OldInvoice_Total_NR As Decimal?
    Private m_OldPayments_NR As Decimal?
    Private m_OldDue_DT As Date?
    Private m_OldTerm_Days_NR As Decimal?
    Private m_OldFullName As String
    Private m_OldFinance_Charge_DT As Date?

    ''' <summary>
    ''' Friend, so code in the same assembly can attach the object to its list without the property.
    ''' CancelEdit uses it to drop a new object that was never committed.
    ''' </summary>
    Friend m_ParentList As V_Unpaid_ChargesCollection
#End Region

#Region " Custom Properties "

    Public Property ParentList() As V_Unpaid_ChargesCollection
        Get
            Return m_ParentList
        End Get
        Set(Value As V_Unpaid_ChargesCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Makes the current values the new baseline returned by the Original properties. Until this
    ''' runs, for example after the long constructor or GetClone, every Original property returns
    ''' Nothing.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgPymt_ID = m_Pymt_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgSale_Sale_ID = m_Sale_Sale_ID
        m_OrgInvoiceNo_TX = m_InvoiceNo_TX
        m_OrgInvoice_DT = m_Invoice_DT
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_By = m_Mod_By
        m_OrgActiv_YN = m_Activ_YN
        m_OrgSale_ID = m_Sale_ID
        m_OrgInvoice_Total_NR = m_Invoice_Total_NR
        m_OrgPayments_NR = m_Payments_NR
        m_OrgDue_DT = m_Due_DT
        m_OrgTerm_Days_NR = m_Term_Days_NR
        m_OrgFullName = m_FullName
        m_OrgFinance_Charge_DT = m_Finance_Charge_DT

        ' The base call runs after the baseline copy, so any base-class work sees the Org fields
        ' already matching the current values.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshot of the current values for a later CancelEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first call of an edit takes the snapshot. A nested or repeated BeginEdit keeps
        ' the values from before the edit began instead of overwriting them with half-edited ones.
        If Not m_Editing Then
            m_OldPymt_ID = m_Pymt_ID
            m_OldCust_ID = m_Cust_ID
            m_OldSale_Sale_ID = m_Sale_Sale_ID
            m_OldInvoiceNo_TX = m_InvoiceNo_TX
            m_OldInvoice_DT = m_Invoice_DT
            m_OldInvoice_ID = m_Invoice_ID
            m_OldStore_ID = m_Store_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_By = m_Mod_By
            m_OldActiv_YN = m_Activ_YN
            m_OldSale_ID = m_Sale_ID
            m_OldInvoice_Total_NR = m_Invoice_Total_NR
            m_OldPayments_NR = m_Payments_NR
            m_OldDue_DT = m_Due_DT
            m_OldTerm_Days_NR = m_Term_Days_NR
            m_OldFullName = m_FullName
            m_OldFinance_Charge_DT = m_Finance_Charge_DT
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot and ends the edit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            ' Restores the fields directly, bypassing the setters, so bound views receive no
            ' notification for the reverted values.
            m_Pymt_ID = m_OldPymt_ID
            m_Cust_ID = m_OldCust_ID
            m_Sale_Sale_ID = m_OldSale_Sale_ID
            m_InvoiceNo_TX = m_OldInvoiceNo_TX
            m_Invoice_DT = m_OldInvoice_DT
            m_Invoice_ID = m_OldInvoice_ID
            m_Store_ID = m_OldStore_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_By = m_OldMod_By
            m_Activ_YN = m_OldActiv_YN
            m_Sale_ID = m_OldSale_ID
            m_Invoice_Total_NR = m_OldInvoice_Total_NR
            m_Payments_NR = m_OldPayments_NR
            m_Due_DT = m_OldDue_DT
            m_Term_Days_NR = m_OldTerm_Days_NR
            m_FullName = m_OldFullName
            m_Finance_Charge_DT = m_OldFinance_Charge_DT
        End If
        ' This check runs whether or not an edit was in progress. Cancelling a new object detaches
        ' it from its parent list when one is attached.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared last, so a following BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#Region " Public Properties "


    ''' <summary>
    ''' Plain assignment with no notification, because the GUID is identity, not row data.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The nullable Decimal setters all follow this pattern: they assign and notify only when the
    ''' value really changes.
    ''' </summary>
    Public Property Pymt_ID() As Decimal?
        Get
           Return m_Pymt_ID
        End Get
        Set(ByVal value As Decimal?)
        ' The three branches cover null to value, value to null, and value to a different value.
        ' Null to null and equal values skip both the assignment and the notification.
        If (value.HasValue And m_Pymt_ID.HasValue = False) Then
           m_Pymt_ID = value
           MyBase.NotifyPropertyChanged("Pymt_ID")
        ElseIf (m_Pymt_ID.HasValue And value.HasValue = False) Then
           m_Pymt_ID = value
           MyBase.NotifyPropertyChanged("Pymt_ID")
        ElseIf (value.HasValue AndAlso m_Pymt_ID.HasValue AndAlso value.Equals(m_Pymt_ID) = False) Then
           m_Pymt_ID = value
           MyBase.NotifyPropertyChanged("Pymt_ID")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as Pymt_ID.
    ''' </summary>
    Public Property Cust_ID() As Decimal?
        Get
           Return m_Cust_ID
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Cust_ID.HasValue = False) Then
           m_Cust_ID = value
           MyBase.NotifyPropertyChanged("Cust_ID")
        ElseIf (m_Cust_ID.HasValue And value.HasValue = False) Then
           m_Cust_ID = value
           MyBase.NotifyPropertyChanged("Cust_ID")
        ElseIf (value.HasValue AndAlso m_Cust_ID.HasValue AndAlso value.Equals(m_Cust_ID) = False) Then
           m_Cust_ID = value
           MyBase.NotifyPropertyChanged("Cust_ID")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as Pymt_ID.
    ''' </summary>
    Public Property Sale_Sale_ID() As Decimal?
        Get
           Return m_Sale_Sale_ID
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Sale_Sale_ID.HasValue = False) Then
           m_Sale_Sale_ID = value
           MyBase.NotifyPropertyChanged("Sale_Sale_ID")
        ElseIf (m_Sale_Sale_ID.HasValue And value.HasValue = False) Then
           m_Sale_Sale_ID = value
           MyBase.NotifyPropertyChanged("Sale_Sale_ID")
        ElseIf (value.HasValue AndAlso m_Sale_Sale_ID.HasValue AndAlso value.Equals(m_Sale_Sale_ID) = False) Then
           m_Sale_Sale_ID = value
           MyBase.NotifyPropertyChanged("Sale_Sale_ID")
        End If
        End Set
    End Property

    ''' <summary>
    ''' The string setters treat Nothing and "" as the same empty state.
    ''' </summary>
    Public Property InvoiceNo_TX() As String
        Get
           Return m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)
        ' Example: assigning "" when the field is Nothing matches no branch, so the field stays
        ' Nothing and no notification is raised. Assigning "" over "A12" takes the second branch
        ' and stores "".
        If (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_InvoiceNo_TX)) Then
           m_InvoiceNo_TX = value
           MyBase.NotifyPropertyChanged("InvoiceNo_TX")
        ElseIf (String.IsNullOrEmpty(m_InvoiceNo_TX) = False And String.IsNullOrEmpty(value)) Then
           m_InvoiceNo_TX = value
           MyBase.NotifyPropertyChanged("InvoiceNo_TX")
        ElseIf (String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_InvoiceNo_TX) = False AndAlso value.Equals(m_InvoiceNo_TX) = False) Then
           m_InvoiceNo_TX = value
           MyBase.NotifyPropertyChanged("InvoiceNo_TX")
        End If
        End Set
    End Property

    ''' <summary>
    ''' The Date setters use the same change-only rule. Equals compares the full date and time, so a
    ''' change only in the time of day still notifies.
    ''' </summary>
    Public Property Invoice_DT() As Date?
        Get
           Return m_Invoice_DT
        End Get
        Set(ByVal value As Date?)
        If (value.HasValue And m_Invoice_DT.HasValue = False) Then
           m_Invoice_DT = value
           MyBase.NotifyPropertyChanged("Invoice_DT")
        ElseIf (m_Invoice_DT.HasValue And value.HasValue = False) Then
           m_Invoice_DT = value
           MyBase.NotifyPropertyChanged("Invoice_DT")
        ElseIf (value.HasValue AndAlso m_Invoice_DT.HasValue AndAlso value.Equals(m_Invoice_DT) = False) Then
           m_Invoice_DT = value
           MyBase.NotifyPropertyChanged("Invoice_DT")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as Pymt_ID.
    ''' </summary>
    Public Property Invoice_ID() As Decimal?
        Get
           Return m_Invoice_ID
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Invoice_ID.HasValue = False) Then
           m_Invoice_ID = value
           MyBase.NotifyPropertyChanged("Invoice_ID")
        ElseIf (m_Invoice_ID.HasValue And value.HasValue = False) Then
           m_Invoice_ID = value
           MyBase.NotifyPropertyChanged("Invoice_ID")
        ElseIf (value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso value.Equals(m_Invoice_ID) = False) Then
           m_Invoice_ID = value
           MyBase.NotifyPropertyChanged("Invoice_ID")
        End If
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
           Return m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Store_ID.HasValue = False) Then
           m_Store_ID = value
           MyBase.NotifyPropertyChanged("Store_ID")
        ElseIf (m_Store_ID.HasValue And value.HasValue = False) Then
           m_Store_ID = value
           MyBase.NotifyPropertyChanged("Store_ID")
        ElseIf (value.HasValue AndAlso m_Store_ID.HasValue AndAlso value.Equals(m_Store_ID) = False) Then
           m_Store_ID = value
           MyBase.NotifyPropertyChanged("Store_ID")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only Date rule as Invoice_DT.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
           Return m_Creat_DT
        End Get
        Set(ByVal value As Date?)
        If (value.HasValue And m_Creat_DT.HasValue = False) Then
           m_Creat_DT = value
           MyBase.NotifyPropertyChanged("Creat_DT")
        ElseIf (m_Creat_DT.HasValue And value.HasValue = False) Then
           m_Creat_DT = value
           MyBase.NotifyPropertyChanged("Creat_DT")
        ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue AndAlso value.Equals(m_Creat_DT) = False) Then
           m_Creat_DT = value
           MyBase.NotifyPropertyChanged("Creat_DT")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case-sensitive rules as InvoiceNo_TX.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
           Return m_Creat_BY
        End Get
        Set(ByVal value As String)
        If (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Creat_BY)) Then
           m_Creat_BY = value
           MyBase.NotifyPropertyChanged("Creat_BY")
        ElseIf (String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value)) Then
           m_Creat_BY = value
           MyBase.NotifyPropertyChanged("Creat_BY")
        ElseIf (String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso value.Equals(m_Creat_BY) = False) Then
           m_Creat_BY = value
           MyBase.NotifyPropertyChanged("Creat_BY")
        End If
        End Set
    End Property

    Public Property Mod_DT() As Date?
        Get
           Return m_Mod_DT
        End Get
        Set(ByVal value As Date?)
        If (value.HasValue And m_Mod_DT.HasValue = False) Then
           m_Mod_DT = value
           MyBase.NotifyPropertyChanged("Mod_DT")
        ElseIf (m_Mod_DT.HasValue And value.HasValue = False) Then
           m_Mod_DT = value
           MyBase.NotifyPropertyChanged("Mod_DT")
        ElseIf (value.HasValue AndAlso m_Mod_DT.HasValue AndAlso value.Equals(m_Mod_DT) = False) Then
           m_Mod_DT = value
           MyBase.NotifyPropertyChanged("Mod_DT")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case-sensitive rules as InvoiceNo_TX.
    ''' </summary>
    Public Property Mod_By() As String
        Get
           Return m_Mod_By
        End Get
        Set(ByVal value As String)
        If (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mod_By)) Then
           m_Mod_By = value
           MyBase.NotifyPropertyChanged("Mod_By")
        ElseIf (String.IsNullOrEmpty(m_Mod_By) = False And String.IsNullOrEmpty(value)) Then
           m_Mod_By = value
           MyBase.NotifyPropertyChanged("Mod_By")
        ElseIf (String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mod_By) = False AndAlso value.Equals(m_Mod_By) = False) Then
           m_Mod_By = value
           MyBase.NotifyPropertyChanged("Mod_By")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules. Changing this value to "" or Nothing notifies only when it was non-empty
    ''' before.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
           Return m_Activ_YN
        End Get
        Set(ByVal value As String)
        If (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Activ_YN)) Then
           m_Activ_YN = value
           MyBase.NotifyPropertyChanged("Activ_YN")
        ElseIf (String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value)) Then
           m_Activ_YN = value
           MyBase.NotifyPropertyChanged("Activ_YN")
        ElseIf (String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso value.Equals(m_Activ_YN) = False) Then
           m_Activ_YN = value
           MyBase.NotifyPropertyChanged("Activ_YN")
        End If
        End Set
    End Property

    Public Property Sale_ID() As Decimal?
        Get
           Return m_Sale_ID
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Sale_ID.HasValue = False) Then
           m_Sale_ID = value
           MyBase.NotifyPropertyChanged("Sale_ID")
        ElseIf (m_Sale_ID.HasValue And value.HasValue = False) Then
           m_Sale_ID = value
           MyBase.NotifyPropertyChanged("Sale_ID")
        ElseIf (value.HasValue AndAlso m_Sale_ID.HasValue AndAlso value.Equals(m_Sale_ID) = False) Then
           m_Sale_ID = value
           MyBase.NotifyPropertyChanged("Sale_ID")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Feeds InvoiceBalance. Only "Invoice_Total_NR" is raised here, so nothing signals that
    ''' InvoiceBalance changed as well.
    ''' </summary>
    Public Property Invoice_Total_NR() As Decimal?
        Get
           Return m_Invoice_Total_NR
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Invoice_Total_NR.HasValue = False) Then
           m_Invoice_Total_NR = value
           MyBase.NotifyPropertyChanged("Invoice_Total_NR")
        ElseIf (m_Invoice_Total_NR.HasValue And value.HasValue = False) Then
           m_Invoice_Total_NR = value
           MyBase.NotifyPropertyChanged("Invoice_Total_NR")
        ElseIf (value.HasValue AndAlso m_Invoice_Total_NR.HasValue AndAlso value.Equals(m_Invoice_Total_NR) = False) Then
           m_Invoice_Total_NR = value
           MyBase.NotifyPropertyChanged("Invoice_Total_NR")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Also feeds InvoiceBalance, and likewise raises only its own name. The balance uses the
    ''' absolute value, whatever sign is stored.
    ''' </summary>
    Public Property Payments_NR() As Decimal?
        Get
           Return m_Payments_NR
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Payments_NR.HasValue = False) Then
           m_Payments_NR = value
           MyBase.NotifyPropertyChanged("Payments_NR")
        ElseIf (m_Payments_NR.HasValue And value.HasValue = False) Then
           m_Payments_NR = value
           MyBase.NotifyPropertyChanged("Payments_NR")
        ElseIf (value.HasValue AndAlso m_Payments_NR.HasValue AndAlso value.Equals(m_Payments_NR) = False) Then
           m_Payments_NR = value
           MyBase.NotifyPropertyChanged("Payments_NR")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only Date rule as Invoice_DT.
    ''' </summary>
    Public Property Due_DT() As Date?
        Get
           Return m_Due_DT
        End Get
        Set(ByVal value As Date?)
        If (value.HasValue And m_Due_DT.HasValue = False) Then
           m_Due_DT = value
           MyBase.NotifyPropertyChanged("Due_DT")
        ElseIf (m_Due_DT.HasValue And value.HasValue = False) Then
           m_Due_DT = value
           MyBase.NotifyPropertyChanged("Due_DT")
        ElseIf (value.HasValue AndAlso m_Due_DT.HasValue AndAlso value.Equals(m_Due_DT) = False) Then
           m_Due_DT = value
           MyBase.NotifyPropertyChanged("Due_DT")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as Pymt_ID.
    ''' </summary>
    Public Property Term_Days_NR() As Decimal?
        Get
           Return m_Term_Days_NR
        End Get
        Set(ByVal value As Decimal?)
        If (value.HasValue And m_Term_Days_NR.HasValue = False) Then
           m_Term_Days_NR = value
           MyBase.NotifyPropertyChanged("Term_Days_NR")
        ElseIf (m_Term_Days_NR.HasValue And value.HasValue = False) Then
           m_Term_Days_NR = value
           MyBase.NotifyPropertyChanged("Term_Days_NR")
        ElseIf (value.HasValue AndAlso m_Term_Days_NR.HasValue AndAlso value.Equals(m_Term_Days_NR) = False) Then
           m_Term_Days_NR = value
           MyBase.NotifyPropertyChanged("Term_Days_NR")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-string and case-sensitive rules as InvoiceNo_TX.
    ''' </summary>
    Public Property FullName() As String
        Get
           Return m_FullName
        End Get
        Set(ByVal value As String)
        If (String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_FullName)) Then
           m_FullName = value
           MyBase.NotifyPropertyChanged("FullName")
        ElseIf (String.IsNullOrEmpty(m_FullName) = False And String.IsNullOrEmpty(value)) Then
           m_FullName = value
           MyBase.NotifyPropertyChanged("FullName")
        ElseIf (String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_FullName) = False AndAlso value.Equals(m_FullName) = False) Then
           m_FullName = value
           MyBase.NotifyPropertyChanged("FullName")
        End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only Date rule as Invoice_DT.
    ''' </summary>
    Public Property Finance_Charge_DT() As Date?
        Get
           Return m_Finance_Charge_DT
        End Get
        Set(ByVal value As Date?)
        If (value.HasValue And m_Finance_Charge_DT.HasValue = False) Then
           m_Finance_Charge_DT = value
           MyBase.NotifyPropertyChanged("Finance_Charge_DT")
        ElseIf (m_Finance_Charge_DT.HasValue And value.HasValue = False) Then
           m_Finance_Charge_DT = value
           MyBase.NotifyPropertyChanged("Finance_Charge_DT")
        ElseIf (value.HasValue AndAlso m_Finance_Charge_DT.HasValue AndAlso value.Equals(m_Finance_Charge_DT) = False) Then
           m_Finance_Charge_DT = value
           MyBase.NotifyPropertyChanged("Finance_Charge_DT")
        End If
        End Set
    End Property

#End Region

#Region " Public Original Properties "


    ''' <summary>
    ''' Each Org field is written only by AcceptChanges. Comparing Original* with the current
    ''' property shows what changed since the last accept.
    ''' </summary>
    Private m_OrgPymt_ID As Decimal?
    ''' <summary>
    ''' Read-only view of the accepted baseline. Setting Pymt_ID does not change it until
    ''' AcceptChanges runs again.
    ''' </summary>
    Public ReadOnly Property OriginalPymt_ID() As Decimal?
        Get
            Return m_OrgPymt_ID
        End Get
    End Property

    Private m_OrgCust_ID As Decimal?
    Public ReadOnly Property OriginalCust_ID() As Decimal?
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Private m_OrgSale_Sale_ID As Decimal?
    Public ReadOnly Property OriginalSale_Sale_ID() As Decimal?
        Get
            Return m_OrgSale_Sale_ID
        End Get
    End Property

    Private m_OrgInvoiceNo_TX As String
    Public ReadOnly Property OriginalInvoiceNo_TX() As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property

    Private m_OrgInvoice_DT As Date?
    Public ReadOnly Property OriginalInvoice_DT() As Date?
        Get
            Return m_OrgInvoice_DT
        End Get
    End Property

    Private m_OrgInvoice_ID As Decimal?
    Public ReadOnly Property OriginalInvoice_ID() As Decimal?
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

    Private m_OrgStore_ID As Decimal?
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OrgMod_By As String
    Public ReadOnly Property OriginalMod_By() As String
        Get
            Return m_OrgMod_By
        End Get
    End Property

    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgSale_ID As Decimal?
    Public ReadOnly Property OriginalSale_ID() As Decimal?
        Get
            Return m_OrgSale_ID
        End Get
    End Property

    Private m_OrgInvoice_Total_NR As Decimal?
    Public ReadOnly Property OriginalInvoice_Total_NR() As Decimal?
        Get
            Return m_OrgInvoice_Total_NR
        End Get
    End Property

    Private m_OrgPayments_NR As Decimal?
    Public ReadOnly Property OriginalPayments_NR() As Decimal?
        Get
            Return m_OrgPayments_NR
        End Get
    End Property

    Private m_OrgDue_DT As Date?
    Public ReadOnly Property OriginalDue_DT() As Date?
        Get
            Return m_OrgDue_DT
        End Get
    End Property

    Private m_OrgTerm_Days_NR As Decimal?
    Public ReadOnly Property OriginalTerm_Days_NR() As Decimal?
        Get
            Return m_OrgTerm_Days_NR
        End Get
    End Property

    Private m_OrgFullName As String
    Public ReadOnly Property OriginalFullName() As String
        Get
            Return m_OrgFullName
        End Get
    End Property

    Private m_OrgFinance_Charge_DT As Date?
    Public ReadOnly Property OriginalFinance_Charge_DT() As Date?
        Get
            Return m_OrgFinance_Charge_DT
        End Get
    End Property

#End Region

#Region " Public PkId Properties "

    ''' <summary>
    ''' Uses Pymt_ID as the key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxing a Decimal? that has no value gives Nothing, so an object without Pymt_ID
            ' reports a Nothing key.
            Return Pymt_ID
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Convenience overload that always accepts, so the loaded values also become the Original
    ''' baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Unpaid_Charges)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing; reading dto.DtoGUID would throw a NullReferenceException before
    ''' any field is set.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Unpaid_Charges, Accept As Boolean)
        Me.StartDataLoad()
        ' Keeps a reference to the source DTO; GetDto later replaces it.
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' Copies the deletion flag first, followed by every column through its setter. Each setter
        ' still applies the change-only rule, so columns that already match raise nothing.
        Me.IsDeleted = dto.IsDeleted
        ' Going through the setters rather than the fields lets the change-only notification logic
        ' run for each column between StartDataLoad and EndDataLoad.
        Me.Pymt_ID = dto.Pymt_ID
        Me.Cust_ID = dto.Cust_ID
        Me.Sale_Sale_ID = dto.Sale_Sale_ID
        Me.InvoiceNo_TX = dto.InvoiceNo_TX
        Me.Invoice_DT = dto.Invoice_DT
        Me.Invoice_ID = dto.Invoice_ID
        Me.Store_ID = dto.Store_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_By = dto.Mod_By
        Me.Activ_YN = dto.Activ_YN
        Me.Sale_ID = dto.Sale_ID
        Me.Invoice_Total_NR = dto.Invoice_Total_NR
        Me.Payments_NR = dto.Payments_NR
        Me.Due_DT = dto.Due_DT
        Me.Term_Days_NR = dto.Term_Days_NR
        Me.FullName = dto.FullName
        Me.Finance_Charge_DT = dto.Finance_Charge_DT
        Me.EndDataLoad()
        ' With Accept False, the Original properties keep their earlier values, so the load itself
        ' shows up as a difference from the baseline.
        If Accept Then Me.AcceptChanges()

        ' Child DTOs are processed after the accept step, so this object's baseline is already set
        ' when they load.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on each call from the current values, not the stored Original ones.
    ''' </summary>
    Public Function GetDto() As dtoV_Unpaid_Charges
        ' Replaces any DTO held from an earlier load, so the DTO passed to LoadDataFromDto is no
        ' longer referenced here.
        m_Dto = New dtoV_Unpaid_Charges
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority. An inserted object is never also marked HasChanges by this
        ' method, even when it was edited afterwards.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Pymt_ID = Me.Pymt_ID
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Sale_Sale_ID = Me.Sale_Sale_ID
        m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX
        m_Dto.Invoice_DT = Me.Invoice_DT
        m_Dto.Invoice_ID = Me.Invoice_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_By = Me.Mod_By
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Invoice_Total_NR = Me.Invoice_Total_NR
        m_Dto.Payments_NR = Me.Payments_NR
        m_Dto.Due_DT = Me.Due_DT
        m_Dto.Term_Days_NR = Me.Term_Days_NR
        m_Dto.FullName = Me.FullName
        m_Dto.Finance_Charge_DT = Me.Finance_Charge_DT
        ' Children are collected after all columns are set on m_Dto, so the child step can read
        ' the finished parent DTO.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the nineteen column values into a new object with a new DtoGUID. IsDeleted,
    ''' ParentList, Selected, ApplyAmount and the other extra properties are not copied.
    ''' </summary>
    Public Function GetClone() As V_Unpaid_Charges
        ' The initializer runs each setter on the new instance. AcceptChanges is never called, so
        ' the clone's Original properties all return Nothing.
        Return New V_Unpaid_Charges() With {.DtoGUID = Guid.NewGuid(), _
            .Pymt_ID = Pymt_ID, _
            .Cust_ID = Cust_ID, _
            .Sale_Sale_ID = Sale_Sale_ID, _
            .InvoiceNo_TX = InvoiceNo_TX, _
            .Invoice_DT = Invoice_DT, _
            .Invoice_ID = Invoice_ID, _
            .Store_ID = Store_ID, _
            .Creat_DT = Creat_DT, _
            .Creat_BY = Creat_BY, _
            .Mod_DT = Mod_DT, _
            .Mod_By = Mod_By, _
            .Activ_YN = Activ_YN, _
            .Sale_ID = Sale_ID, _
            .Invoice_Total_NR = Invoice_Total_NR, _
            .Payments_NR = Payments_NR, _
            .Due_DT = Due_DT, _
            .Term_Days_NR = Term_Days_NR, _
            .FullName = FullName, _
            .Finance_Charge_DT = Finance_Charge_DT}
    End Function

#End Region

End Class
