' Holds one customer balance row (sale, payment, invoice and customer values) as a bindable
' business object, and moves it to and from a dtoV_CustomerBalanceInfo. LoadDataFromDto pushes dto
' values through the property setters, which raise NotifyPropertyChanged only on a real change,
' then calls AcceptChanges by default to copy them into the Original fields. BeginEdit and
' CancelEdit keep a separate snapshot so an edit can be undone, and CancelEdit also drops an
' unsaved new row from its ParentList. GetDto builds a fresh dto carrying insert or change flags.
' RunningTotal, Balance, UnappliedAmnt and Selected sit outside this load, edit and dto cycle.
Imports GalriVik
Imports PosCommon
Imports System
Imports System.Collections.Generic

''' <summary>
''' Each of the nineteen column values is kept in three parallel fields: current (m_), edit snapshot
''' (m_Old) and accepted (m_Org). Adding a column means touching the constructor, AcceptChanges,
''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone, or that column drops out of the
''' matching step.
''' </summary>
Public Class V_CustomerBalanceInfo
    Inherits BaseBizDataObject

#Region " Generated Code "

    ''' <summary>
    ''' Both constructors start RunningTotal at 0. It is never snapshotted, accepted, copied to a
    ''' dto or cloned, and setting it raises no notification.
    ''' </summary>
    Private _RunningTotal As Decimal
    Public Property RunningTotal As Decimal
        Get
            Return _RunningTotal
        End Get
        Set(value As Decimal)
            _RunningTotal = value
        End Set
    End Property
    ''' <summary>
    ''' Appends the check text only for check payments, matching case-insensitively. For example,
    ''' PymtType "Check" with Check_TX "1042" gives "Check # 1042". PymtType "Cash" with the same
    ''' Check_TX gives "Cash". A Nothing PymtType gives Nothing.
    ''' </summary>
    Public ReadOnly Property PymtTypeWithCheckNo As String
        Get
            Dim TempString = PymtType
            ' The Nothing test on PymtType comes before ToUpper, and AndAlso short-circuits, so a
            ' row with no payment type returns Nothing instead of throwing.
            If Not String.IsNullOrEmpty(Check_TX) AndAlso PymtType IsNot Nothing AndAlso PymtType.ToUpper.Contains("CHECK") Then
                TempString &= " # " & Check_TX
            End If
            Return TempString
        End Get
    End Property

    ''' <summary>
    ''' Balance, UnappliedAmnt and Selected are plain backing-field properties. They raise no
    ''' notification and are left out of AcceptChanges, the edit snapshot, GetDto and GetClone.
    ''' </summary>
    Private m_Balance As Decimal?
    Public Property Balance As Decimal?
        Get
            Return m_Balance
        End Get
        Set(value As Decimal?)
            m_Balance = value
        End Set
    End Property
    Private m_UnappliedAmnt As Decimal?
    Public Property UnappliedAmnt As Decimal?
        Get
            Return m_UnappliedAmnt
        End Get
        Set(value As Decimal?)
            m_UnappliedAmnt = value
        End Set
    End Property
    ''' <summary>
    ''' Selected starts False on every new instance, including clones, because GetClone does not
    ''' copy it.
    ''' </summary>
    Private m_Selected As Boolean = False
    Public Property Selected As Boolean
        Get
            Return m_Selected
        End Get
        Set(value As Boolean)
            m_Selected = value
        End Set
    End Property

    ''' <summary>
    ''' RunningTotal is set before LoadNew runs, so it is already 0 when the base initialisation
    ''' executes.
    ''' </summary>
    Public Sub New()
        RunningTotal = 0D
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so no NotifyPropertyChanged fires and LoadNew is not
    ''' called. The Original values stay Nothing until AcceptChanges runs. The arguments are
    ''' positional and map one-to-one onto the fields in this order, so reordering parameters
    ''' silently shifts values between columns.
    ''' </summary>
    Public Sub New(ByVal nSale_ID As Decimal?,
                   ByVal nCust_ID As Decimal?,
                   ByVal nAmnt_NR As Decimal?,
                   ByVal nPymtType As String,
                   ByVal nPay_DT As Date?,
                   ByVal nCreat_DT As Date?,
                   ByVal nReg_Num_NR As Decimal?,
                   ByVal npos_sale_nr As Decimal?,
                   ByVal nCard_No_TX As String,
                   ByVal nRef_Sale_Pay_CD As String,
                   ByVal nInvoice_ID As Decimal?,
                   ByVal nPymt_ID As Decimal?,
                   ByVal nInvoiceNo_TX As String,
                   ByVal nPay_CD As String,
                   ByVal nDoc_Num_TX As String,
                   ByVal nRef_Customer_CD As String,
                   ByVal nFullName As String,
                   ByVal nActiv_YN As String,
                   ByVal nCheck_TX As String
                  )

        RunningTotal = 0D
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

    ' Reference back to list for property change notifcation of things
    '  like PK changes that need to update collection
    Friend m_ParentList As V_CustomerBalanceInfoCollection
    ''' <summary>
    ''' CancelEdit uses this to remove an unsaved new row from its collection. Nothing is allowed,
    ''' and in that case the removal is skipped.
    ''' </summary>
    Public Property ParentList As V_CustomerBalanceInfoCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_CustomerBalanceInfoCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the matching Original field before MyBase.AcceptChanges
    ''' runs, so the Original values already match the current ones when the base call executes.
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

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Edit snapshot fields. BeginEdit writes them only when no edit is in progress, and only
    ''' CancelEdit reads them.
    ''' </summary>
    Private m_OldSale_ID As Decimal?
    Private m_OldCust_ID As Decimal?
    Private m_OldAmnt_NR As Decimal?
    Private m_OldPymtType As String
    Private m_OldPay_DT As Date?
    Private m_OldCreat_DT As Date?
    Private m_OldReg_Num_NR As Decimal?
    Private m_Oldpos_sale_nr As Decimal?
    Private m_OldCard_No_TX As String
    Private m_OldRef_Sale_Pay_CD As String
    Private m_OldInvoice_ID As Decimal?
    Private m_OldPymt_ID As Decimal?
    Private m_OldInvoiceNo_TX As String
    Private m_OldPay_CD As String
    Private m_OldDoc_Num_TX As String
    Private m_OldRef_Customer_CD As String
    Private m_OldFullName As String
    Private m_OldActiv_YN As String
    Private m_OldCheck_TX As String

    ''' <summary>
    ''' Takes the snapshot only when m_Editing is False, so a nested BeginEdit keeps the first
    ''' snapshot. For example, with Amnt_NR 10, calling BeginEdit, setting 20, calling BeginEdit
    ''' again, then CancelEdit restores 10, not 20.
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
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' The restore writes the backing fields directly, bypassing the setters, so bound
        ' listeners get no change events for the rolled-back values. If no edit is in progress,
        ' nothing is restored.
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
        ' The new-row removal depends only on m_NewObject, not on m_Editing, so a CancelEdit
        ' without a prior BeginEdit still removes a new row from its parent list.
        If m_NewObject Then
            ' need to remove self
            If ParentList IsNot Nothing Then
                ParentList.Remove(Me)
            End If
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub
    ' Reference to dto 
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Comes from the dto on load and goes back into the dto from GetDto. GetClone gives the copy a
    ''' new Guid instead of reusing this one.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' Holds the dto most recently passed to LoadDataFromDto or built by GetDto. Each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As dtoV_CustomerBalanceInfo
#Region "Private member variables"
    Private m_Sale_ID As Decimal?
    Private m_Cust_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_PymtType As String
    Private m_Pay_DT As Date?
    Private m_Creat_DT As Date?
    Private m_Reg_Num_NR As Decimal?
    Private m_pos_sale_nr As Decimal?
    Private m_Card_No_TX As String
    Private m_Ref_Sale_Pay_CD As String
    Private m_Invoice_ID As Decimal?
    Private m_Pymt_ID As Decimal?
    Private m_InvoiceNo_TX As String
    Private m_Pay_CD As String
    Private m_Doc_Num_TX As String
    Private m_Ref_Customer_CD As String
    Private m_FullName As String
    Private m_Activ_YN As String
    Private m_Check_TX As String
#End Region

    ' Properties
    Public Property Sale_ID As Decimal?
        Get
            ' Both branches return the field unchanged, so Nothing in gives Nothing out.
            If m_Sale_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_ID
            End If
        End Get
        Set(ByVal value As Decimal?)

            ' The three branches notify only on Nothing to value, value to Nothing, or value to a
            ' different value. Setting the same value twice is silent. Decimal equality ignores
            ' scale, so changing 5.0 to 5.00 counts as equal: the field keeps 5.0 and nothing is
            ' raised.
            If (value IsNot Nothing) And (m_Sale_ID Is Nothing) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (m_Sale_ID IsNot Nothing) And (value Is Nothing) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Sale_ID IsNot Nothing) AndAlso (value.Equals(m_Sale_ID) = False) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same three-way change rule as Sale_ID.
    ''' </summary>
    Public Property Cust_ID As Decimal?
        Get
            If m_Cust_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Cust_ID
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing) And (m_Cust_ID Is Nothing) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (m_Cust_ID IsNot Nothing) And (value Is Nothing) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Cust_ID IsNot Nothing) AndAlso (value.Equals(m_Cust_ID) = False) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same change rule. Because decimal equality ignores trailing zeros, an amount
    ''' reloaded as 12.50 over a stored 12.5 neither changes the field nor marks a change.
    ''' </summary>
    Public Property Amnt_NR As Decimal?
        Get
            If m_Amnt_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Amnt_NR
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing) And (m_Amnt_NR Is Nothing) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (m_Amnt_NR IsNot Nothing) And (value Is Nothing) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_Amnt_NR IsNot Nothing) AndAlso (value.Equals(m_Amnt_NR) = False) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If

        End Set
    End Property
    ''' <summary>
    ''' String setters treat Nothing and "" as the same state. Setting "" on a Nothing field leaves
    ''' it Nothing and raises nothing, and Nothing over "" is also ignored. A non-empty value is
    ''' compared with ordinal, case-sensitive Equals, so changing "check" to "Check" does notify.
    ''' </summary>
    Public Property PymtType As String
        Get
            Return m_PymtType
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_PymtType)) Then
                m_PymtType = value
                NotifyPropertyChanged("PymtType")
            ElseIf (Not String.IsNullOrEmpty(m_PymtType)) And (String.IsNullOrEmpty(value)) Then
                m_PymtType = value
                NotifyPropertyChanged("PymtType")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_PymtType)) AndAlso (value.Equals(m_PymtType) = False) Then
                m_PymtType = value
                NotifyPropertyChanged("PymtType")
            End If

        End Set
    End Property
    ''' <summary>
    ''' DateTime equality compares ticks only and ignores Kind, so the same tick count with a
    ''' different Kind is treated as unchanged and keeps the old value.
    ''' </summary>
    Public Property Pay_DT As Date?
        Get
            If m_Pay_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Pay_DT
            End If
        End Get
        Set(ByVal value As Date?)

            If (value IsNot Nothing) And (m_Pay_DT Is Nothing) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf (m_Pay_DT IsNot Nothing) And (value Is Nothing) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf (value IsNot Nothing) AndAlso (m_Pay_DT IsNot Nothing) AndAlso (value.Equals(m_Pay_DT) = False) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same nullable date change rule as Pay_DT.
    ''' </summary>
    Public Property Creat_DT As Date?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Creat_DT
            End If
        End Get
        Set(ByVal value As Date?)

            If (value IsNot Nothing) And (m_Creat_DT Is Nothing) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT IsNot Nothing) And (value Is Nothing) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value IsNot Nothing) AndAlso (m_Creat_DT IsNot Nothing) AndAlso (value.Equals(m_Creat_DT) = False) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same nullable decimal change rule as Sale_ID.
    ''' </summary>
    Public Property Reg_Num_NR As Decimal?
        Get
            If m_Reg_Num_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Reg_Num_NR
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing) And (m_Reg_Num_NR Is Nothing) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (m_Reg_Num_NR IsNot Nothing) And (value Is Nothing) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (value IsNot Nothing) AndAlso (m_Reg_Num_NR IsNot Nothing) AndAlso (value.Equals(m_Reg_Num_NR) = False) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same nullable decimal change rule as Sale_ID.
    ''' </summary>
    Public Property pos_sale_nr As Decimal?
        Get
            If m_pos_sale_nr Is Nothing Then
                Return Nothing
            Else
                Return m_pos_sale_nr
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing) And (m_pos_sale_nr Is Nothing) Then
                m_pos_sale_nr = value
                NotifyPropertyChanged("pos_sale_nr")
            ElseIf (m_pos_sale_nr IsNot Nothing) And (value Is Nothing) Then
                m_pos_sale_nr = value
                NotifyPropertyChanged("pos_sale_nr")
            ElseIf (value IsNot Nothing) AndAlso (m_pos_sale_nr IsNot Nothing) AndAlso (value.Equals(m_pos_sale_nr) = False) Then
                m_pos_sale_nr = value
                NotifyPropertyChanged("pos_sale_nr")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string rule as PymtType, so clearing a card number to "" from Nothing raises
    ''' nothing.
    ''' </summary>
    Public Property Card_No_TX As String
        Get
            Return m_Card_No_TX
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Card_No_TX)) Then
                m_Card_No_TX = value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Card_No_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Card_No_TX = value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Card_No_TX)) AndAlso (value.Equals(m_Card_No_TX) = False) Then
                m_Card_No_TX = value
                NotifyPropertyChanged("Card_No_TX")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string change rule as PymtType.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) AndAlso (value.Equals(m_Ref_Sale_Pay_CD) = False) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same nullable decimal change rule as Sale_ID.
    ''' </summary>
    Public Property Invoice_ID As Decimal?
        Get
            If m_Invoice_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Invoice_ID
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing) And (m_Invoice_ID Is Nothing) Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf (m_Invoice_ID IsNot Nothing) And (value Is Nothing) Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Invoice_ID IsNot Nothing) AndAlso (value.Equals(m_Invoice_ID) = False) Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            End If

        End Set
    End Property
    ''' <summary>
    ''' PkId returns this value, so changing it changes the row's key as reported to the base class.
    ''' </summary>
    Public Property Pymt_ID As Decimal?
        Get
            If m_Pymt_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Pymt_ID
            End If
        End Get
        Set(ByVal value As Decimal?)

            If (value IsNot Nothing) And (m_Pymt_ID Is Nothing) Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf (m_Pymt_ID IsNot Nothing) And (value Is Nothing) Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Pymt_ID IsNot Nothing) AndAlso (value.Equals(m_Pymt_ID) = False) Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string change rule as PymtType.
    ''' </summary>
    Public Property InvoiceNo_TX As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_InvoiceNo_TX)) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf (Not String.IsNullOrEmpty(m_InvoiceNo_TX)) And (String.IsNullOrEmpty(value)) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_InvoiceNo_TX)) AndAlso (value.Equals(m_InvoiceNo_TX) = False) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string change rule as PymtType.
    ''' </summary>
    Public Property Pay_CD As String
        Get
            Return m_Pay_CD
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Pay_CD)) Then
                m_Pay_CD = value
                NotifyPropertyChanged("Pay_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Pay_CD)) And (String.IsNullOrEmpty(value)) Then
                m_Pay_CD = value
                NotifyPropertyChanged("Pay_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Pay_CD)) AndAlso (value.Equals(m_Pay_CD) = False) Then
                m_Pay_CD = value
                NotifyPropertyChanged("Pay_CD")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string change rule as PymtType.
    ''' </summary>
    Public Property Doc_Num_TX As String
        Get
            Return m_Doc_Num_TX
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Doc_Num_TX)) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Doc_Num_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Doc_Num_TX)) AndAlso (value.Equals(m_Doc_Num_TX) = False) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string change rule as PymtType.
    ''' </summary>
    Public Property Ref_Customer_CD As String
        Get
            Return m_Ref_Customer_CD
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Customer_CD)) Then
                m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Customer_CD)) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Customer_CD)) AndAlso (value.Equals(m_Ref_Customer_CD) = False) Then
                m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string change rule as PymtType.
    ''' </summary>
    Public Property FullName As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_FullName)) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            ElseIf (Not String.IsNullOrEmpty(m_FullName)) And (String.IsNullOrEmpty(value)) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_FullName)) AndAlso (value.Equals(m_FullName) = False) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Uses the same string change rule as PymtType. The value is stored exactly as given and is
    ''' not checked against any set of letters.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (value.Equals(m_Activ_YN) = False) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property
    ''' <summary>
    ''' PymtTypeWithCheckNo reads this value. Under the string rule, an empty check text behaves the
    ''' same as Nothing there.
    ''' </summary>
    Public Property Check_TX As String
        Get
            Return m_Check_TX
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Check_TX)) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Check_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Check_TX)) AndAlso (value.Equals(m_Check_TX) = False) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original fields are written only by AcceptChanges, so they stay Nothing until the first
    ''' accept. The CType is to the same nullable type and leaves the value unchanged.
    ''' </summary>
    Private m_OrgSale_ID As Decimal?
    Public ReadOnly Property OriginalSale_ID As Decimal?
        Get
            Return CType(m_OrgSale_ID, Decimal?)
        End Get
    End Property
    Private m_OrgCust_ID As Decimal?
    Public ReadOnly Property OriginalCust_ID As Decimal?
        Get
            Return CType(m_OrgCust_ID, Decimal?)
        End Get
    End Property
    Private m_OrgAmnt_NR As Decimal?
    Public ReadOnly Property OriginalAmnt_NR As Decimal?
        Get
            Return CType(m_OrgAmnt_NR, Decimal?)
        End Get
    End Property
    ''' <summary>
    ''' Each string Original holds exactly what the current field held at AcceptChanges, including
    ''' whether it was Nothing or "".
    ''' </summary>
    Private m_OrgPymtType As String
    Public ReadOnly Property OriginalPymtType As String
        Get
            Return m_OrgPymtType
        End Get
    End Property
    Private m_OrgPay_DT As Date?
    Public ReadOnly Property OriginalPay_DT As Date?
        Get
            Return CType(m_OrgPay_DT, Date?)
        End Get
    End Property
    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return CType(m_OrgCreat_DT, Date?)
        End Get
    End Property
    Private m_OrgReg_Num_NR As Decimal?
    Public ReadOnly Property OriginalReg_Num_NR As Decimal?
        Get
            Return CType(m_OrgReg_Num_NR, Decimal?)
        End Get
    End Property
    Private m_Orgpos_sale_nr As Decimal?
    Public ReadOnly Property Originalpos_sale_nr As Decimal?
        Get
            Return CType(m_Orgpos_sale_nr, Decimal?)
        End Get
    End Property
    Private m_OrgCard_No_TX As String
    Public ReadOnly Property OriginalCard_No_TX As String
        Get
            Return m_OrgCard_No_TX
        End Get
    End Property
    Private m_OrgRef_Sale_Pay_CD As String
    Public ReadOnly Property OriginalRef_Sale_Pay_CD As String
        Get
            Return m_OrgRef_Sale_Pay_CD
        End Get
    End Property
    Private m_OrgInvoice_ID As Decimal?
    Public ReadOnly Property OriginalInvoice_ID As Decimal?
        Get
            Return CType(m_OrgInvoice_ID, Decimal?)
        End Get
    End Property
    Private m_OrgPymt_ID As Decimal?
    Public ReadOnly Property OriginalPymt_ID As Decimal?
        Get
            Return CType(m_OrgPymt_ID, Decimal?)
        End Get
    End Property
    Private m_OrgInvoiceNo_TX As String
    Public ReadOnly Property OriginalInvoiceNo_TX As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property
    Private m_OrgPay_CD As String
    Public ReadOnly Property OriginalPay_CD As String
        Get
            Return m_OrgPay_CD
        End Get
    End Property
    Private m_OrgDoc_Num_TX As String
    Public ReadOnly Property OriginalDoc_Num_TX As String
        Get
            Return m_OrgDoc_Num_TX
        End Get
    End Property
    Private m_OrgRef_Customer_CD As String
    Public ReadOnly Property OriginalRef_Customer_CD As String
        Get
            Return m_OrgRef_Customer_CD
        End Get
    End Property
    Private m_OrgFullName As String
    Public ReadOnly Property OriginalFullName As String
        Get
            Return m_OrgFullName
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgCheck_TX As String
    Public ReadOnly Property OriginalCheck_TX As String
        Get
            Return m_OrgCheck_TX
        End Get
    End Property

    ''' <summary>
    ''' The row's key is the payment id, not Sale_ID or Invoice_ID, and it is Nothing while Pymt_ID
    ''' is unset.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Pymt_ID
        End Get
    End Property


#End Region

#Region "Current and Original Properties"
    ''' <summary>
    ''' Loads the dto and accepts the loaded values as the new Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerBalanceInfo)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' With Accept False, the Original fields keep whatever they held before, which is Nothing on a
    ''' fresh object. The base flags then still reflect the load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerBalanceInfo, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket every setter call, so whatever the base does
        ' during a load covers all nineteen columns together.
        StartDataLoad()
        m_Dto = dto
        ' A Nothing dto throws a NullReferenceException here, before any value is copied.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values pass through the setters, so the change rules apply during a load. For example, a
        ' Nothing column in the dto clears a filled field, but "" over a Nothing string leaves it
        ' Nothing.
        Sale_ID = dto.Sale_ID
        Cust_ID = dto.Cust_ID
        Amnt_NR = dto.Amnt_NR
        PymtType = dto.PymtType
        Pay_DT = dto.Pay_DT
        Creat_DT = dto.Creat_DT
        Reg_Num_NR = dto.Reg_Num_NR
        pos_sale_nr = dto.pos_sale_nr
        Card_No_TX = dto.Card_No_TX
        Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
        Invoice_ID = dto.Invoice_ID
        Pymt_ID = dto.Pymt_ID
        InvoiceNo_TX = dto.InvoiceNo_TX
        Pay_CD = dto.Pay_CD
        Doc_Num_TX = dto.Doc_Num_TX
        Ref_Customer_CD = dto.Ref_Customer_CD
        FullName = dto.FullName
        Activ_YN = dto.Activ_YN
        Check_TX = dto.Check_TX
        EndDataLoad()
        ' Accepting after EndDataLoad makes the Original values equal the freshly loaded ones.
        ' Calling it before the setters would capture the previous values instead.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded last, after this row's own values and accept state are settled.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call rather than updating the loaded one, and keeps it in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_CustomerBalanceInfo
        m_Dto = New dtoV_CustomerBalanceInfo
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted row that also has changes gets only IsInserted
        ' set, never HasChanges as well.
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
        ' Child dtos are gathered after every scalar column has been copied.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is built through New(), so LoadNew runs, and the values go through the setters, so
    ''' each non-empty value raises a change notification on the copy. IsDeleted, the Original
    ''' values, the edit snapshot, ParentList, RunningTotal, Balance, UnappliedAmnt and Selected are
    ''' not carried over.
    ''' </summary>
    Public Function GetClone() As V_CustomerBalanceInfo
        Dim obj As New V_CustomerBalanceInfo
        ' The new Guid keeps the copy's dto identity separate from the source row's.
        obj.DtoGUID = System.Guid.NewGuid()
        obj.Sale_ID = Sale_ID
        obj.Cust_ID = Cust_ID
        obj.Amnt_NR = Amnt_NR
        obj.PymtType = PymtType
        obj.Pay_DT = Pay_DT
        obj.Creat_DT = Creat_DT
        obj.Reg_Num_NR = Reg_Num_NR
        obj.pos_sale_nr = pos_sale_nr
        obj.Card_No_TX = Card_No_TX
        obj.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        obj.Invoice_ID = Invoice_ID
        obj.Pymt_ID = Pymt_ID
        obj.InvoiceNo_TX = InvoiceNo_TX
        obj.Pay_CD = Pay_CD
        obj.Doc_Num_TX = Doc_Num_TX
        obj.Ref_Customer_CD = Ref_Customer_CD
        obj.FullName = FullName
        obj.Activ_YN = Activ_YN
        obj.Check_TX = Check_TX
        Return obj
    End Function

#End Region

End Class
