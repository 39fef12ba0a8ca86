''' <summary>
''' Holds one customer payment as an editable business object: current field values with
''' change-notifying properties, plus read-only display values computed from them. LoadDataFromDto
''' fills the fields from a PosCommon.dtoV_CustomerPymt through the property setters and by default
''' then calls AcceptChanges; GetDto builds a fresh dto with an insert-or-change flag. Three
''' parallel field sets hold the state: current values, an Org snapshot taken by AcceptChanges and
''' read through the Original properties, and an Old snapshot taken by BeginEdit and put back by
''' CancelEdit. CancelEdit also removes a new object from ParentList when that link is set.
''' </summary>
Public Class V_CustomerPymt
    Inherits GalriVik.BaseBizDataObject

#Region " Fields"
    ''' <summary>
    ''' Identity carried to and from the dto; GetClone gives each copy a new one, so a clone never
    ''' shares this value with its source.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto handled: set to the dto passed into LoadDataFromDto, then replaced by the new
    ''' instance each time GetDto runs.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_CustomerPymt

    ''' <summary>
    ''' Current values. The properties read and write these; the full constructor and CancelEdit
    ''' write them directly, so those writes raise no property-changed notices.
    ''' </summary>
    Private m_Pymt_ID As System.Nullable(Of Decimal)
    Private m_Sale_ID As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Pay_DT As System.Nullable(Of Date)
    Private m_Ref_Sale_Pay_CD As String
    Private m_Ref_Card_CO_CD As String
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Private m_Check_TX As String
    Private m_Doc_Num_TX As String
    Private m_Ref_TX As String
    Private m_APROVCODE_TX As String
    Private m_APPROVMSG_TX As String
    Private m_TransactionUID As String
    ''' <summary>
    ''' Signature bytes. Its setter is the only one here that neither compares old with new nor
    ''' treats empty specially; every assignment raises a notice.
    ''' </summary>
    Private m_Sig_BT() As Byte
    Private m_Amnt_On_GC As System.Nullable(Of Decimal)
    Private m_Cust_Name As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_AcqRefData As String
    Private m_ProcessData As String
    Private m_Name_TX As String
    Private m_POS_Sale_NR As System.Nullable(Of Decimal)
    Private m_Invoice_ID As String
    Private m_InvoiceNo_TX As String
#End Region
#Region "Calculated Fields"
    ''' <summary>
    ''' Display summary of date, amount, card code and document number separated by single spaces.
    ''' It reads Pay_DT.Value and Amnt_NR.Value, so both must have values or the getter throws
    ''' InvalidOperationException.
    ''' </summary>
    Public ReadOnly Property Desc_TX() As Object
        Get
            ' Date and currency text follow the current culture: with en-US, an amount of 12.5
            ' appears as "$12.50", since "c2" fixes two decimals. A Nothing card code or document
            ' number adds nothing, leaving the spaces in place.
            Return Me.Pay_DT.Value.ToShortDateString & " " &
            Me.Amnt_NR.Value.ToString("c2") & " " &
            Me.Ref_Card_CO_CD & " " &
            Me.Doc_Num_TX
        End Get
    End Property

    ''' <summary>
    ''' Name_TX with the check number appended when one exists. Neither this nor the other
    ''' calculated properties is named in any notice raised in this class, so bound views learn of
    ''' changes only through Name_TX or Check_TX.
    ''' </summary>
    Public ReadOnly Property Name_TXWithCheckNo() As Object
        Get
            Dim sName_TX = Me.Name_TX
            ' Nothing and "" both skip the suffix. Name "A" with check "1042" gives "A - Check No:
            ' 1042"; a Nothing name with the same check gives " - Check No: 1042", because &
            ' treats Nothing as empty.
            If Not String.IsNullOrEmpty(Me.Check_TX) Then
                sName_TX = sName_TX & " - Check No: " & Me.Check_TX
            End If
            Return sName_TX
        End Get
    End Property

    ''' <summary>
    ''' Signed amount for display or totals. A HOUSE_CHRG payment keeps its sign and every other
    ''' payment code is negated, so the two kinds can be summed in opposite directions.
    ''' </summary>
    Public ReadOnly Property Amount_PosNeg_NR() As Object
        Get
            Dim nNeg As Decimal
            ' A Nothing payment code compares as "" with the VB = operator, so it is not equal to
            ' HOUSE_CHRG and goes to the negating branch.
            If Me.Ref_Sale_Pay_CD = "HOUSE_CHRG" Then
                nNeg = Me.Amnt_NR.Value
            Else
                ' 25 with a non-house code becomes -25; a negative amount such as -10 becomes 10.
                ' For a HOUSE_CHRG code, 25 stays 25.
                nNeg = Me.Amnt_NR * -1
            End If

            Return nNeg
        End Get
    End Property

#End Region

#Region "Constructors"
    ''' <summary>
    ''' Parameterless constructor for a new payment; GetClone also uses it, so any setup done by
    ''' LoadNew applies to clones too.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Called after the base constructor, so LoadNew runs on a fully built base object.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds the object straight from a full set of column values, one parameter per field, in the
    ''' same order as the field declarations.
    ''' </summary>
    Public Sub New(ByVal nPymt_ID As System.Nullable(Of Decimal),
                   ByVal nSale_ID As System.Nullable(Of Decimal),
                   ByVal nCust_ID As System.Nullable(Of Decimal),
                   ByVal nStore_ID As System.Nullable(Of Decimal),
                   ByVal nAmnt_NR As System.Nullable(Of Decimal),
                   ByVal nPay_DT As System.Nullable(Of Date),
                   ByVal nRef_Sale_Pay_CD As String,
                   ByVal nRef_Card_CO_CD As String,
                   ByVal nReg_Num_NR As System.Nullable(Of Decimal),
                   ByVal nCheck_TX As String,
                   ByVal nDoc_Num_TX As String,
                   ByVal nRef_TX As String,
                   ByVal nAPROVCODE_TX As String,
                   ByVal nAPPROVMSG_TX As String,
                   ByVal nTransactionUID As String,
                   ByVal nSig_BT() As Byte,
                   ByVal nAmnt_On_GC As System.Nullable(Of Decimal),
                   ByVal nCust_Name As String,
                   ByVal nCreat_BY As String,
                   ByVal nCreat_DT As System.Nullable(Of Date),
                   ByVal nMod_BY As String,
                   ByVal nMod_DT As System.Nullable(Of Date),
                   ByVal nActiv_YN As String,
                   ByVal nAcqRefData As String,
                   ByVal nProcessData As String,
                   ByVal nName_TX As String,
                   ByVal nPOS_Sale_NR As System.Nullable(Of Decimal),
                   ByVal nInvoice_ID As String,
                   ByVal nInvoiceNo_TX As String)

        ' Fields are assigned directly, not through the properties: no notices fire, LoadNew is
        ' not called, DtoGUID is not assigned, and no Org or Old snapshot exists until
        ' AcceptChanges or BeginEdit runs.
        m_Pymt_ID = nPymt_ID
        m_Sale_ID = nSale_ID
        m_Cust_ID = nCust_ID
        m_Store_ID = nStore_ID
        m_Amnt_NR = nAmnt_NR
        m_Pay_DT = nPay_DT
        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
        m_Ref_Card_CO_CD = nRef_Card_CO_CD
        m_Reg_Num_NR = nReg_Num_NR
        m_Check_TX = nCheck_TX
        m_Doc_Num_TX = nDoc_Num_TX
        m_Ref_TX = nRef_TX
        m_APROVCODE_TX = nAPROVCODE_TX
        m_APPROVMSG_TX = nAPPROVMSG_TX
        m_TransactionUID = nTransactionUID
        ' The array reference is stored as given, so the caller and this object share one byte
        ' array; changing its contents in place affects both.
        m_Sig_BT = nSig_BT
        m_Amnt_On_GC = nAmnt_On_GC
        m_Cust_Name = nCust_Name
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_AcqRefData = nAcqRefData
        m_ProcessData = nProcessData
        m_Name_TX = nName_TX
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Invoice_ID = nInvoice_ID
        m_InvoiceNo_TX = nInvoiceNo_TX
    End Sub

#End Region
#Region " Collection Maintenance "
    ''' <summary>
    ''' Owning collection. CancelEdit reads it to detach a new object; the field is Friend so code
    ''' in the same assembly can set it without going through the property.
    ''' </summary>
    Friend m_ParentList As V_CustomerPymtCollection

    '  for child classes, this will return parent List object 
    Public Property ParentList() As V_CustomerPymtCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_CustomerPymtCollection)
            ' Plain assignment with no notice and no check that this object is actually in the
            ' list passed in.
            m_ParentList = Value
        End Set
    End Property

#End Region
#Region " State Handling "

    ''' <summary>
    ''' Accepted-state snapshot. Only AcceptChanges writes these fields, and the Original properties
    ''' read them, so they show the values as of the last accept.
    ''' </summary>
    Private m_OrgPymt_ID As System.Nullable(Of Decimal)
    Private m_OrgSale_ID As System.Nullable(Of Decimal)
    Private m_OrgCust_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgPay_DT As System.Nullable(Of Date)
    Private m_OrgRef_Sale_Pay_CD As String
    Private m_OrgRef_Card_CO_CD As String
    Private m_OrgReg_Num_NR As System.Nullable(Of Decimal)
    Private m_OrgCheck_TX As String
    Private m_OrgDoc_Num_TX As String
    Private m_OrgRef_TX As String
    Private m_OrgAPROVCODE_TX As String
    Private m_OrgAPPROVMSG_TX As String
    Private m_OrgTransactionUID As String
    Private m_OrgSig_BT() As Byte
    Private m_OrgAmnt_On_GC As System.Nullable(Of Decimal)
    Private m_OrgCust_Name As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgActiv_YN As String
    Private m_OrgAcqRefData As String
    Private m_OrgProcessData As String
    Private m_OrgName_TX As String
    Private m_OrgPOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OrgInvoice_ID As String
    Private m_OrgInvoiceNo_TX As String

    ''' <summary>
    ''' Makes the current values the new baseline by copying each of them into its Org field. It
    ''' then hands off to the base class so any base state is reset after the snapshot.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgPymt_ID = m_Pymt_ID
        m_OrgSale_ID = m_Sale_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgPay_DT = m_Pay_DT
        m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        m_OrgRef_Card_CO_CD = m_Ref_Card_CO_CD
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgCheck_TX = m_Check_TX
        m_OrgDoc_Num_TX = m_Doc_Num_TX
        m_OrgRef_TX = m_Ref_TX
        m_OrgAPROVCODE_TX = m_APROVCODE_TX
        m_OrgAPPROVMSG_TX = m_APPROVMSG_TX
        m_OrgTransactionUID = m_TransactionUID
        ' Copies the array reference, not the bytes, so OriginalSig_BT and Sig_BT stay the same
        ' array until Sig_BT is assigned a new one.
        m_OrgSig_BT = m_Sig_BT
        m_OrgAmnt_On_GC = m_Amnt_On_GC
        m_OrgCust_Name = m_Cust_Name
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAcqRefData = m_AcqRefData
        m_OrgProcessData = m_ProcessData
        m_OrgName_TX = m_Name_TX
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgInvoiceNo_TX = m_InvoiceNo_TX
        ' The base call comes last so the Org fields already hold the accepted values when the
        ' base class processes the accept.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Edit-session snapshot. BeginEdit fills these fields and CancelEdit copies them back. This
    ''' set is separate from the Org fields, so cancelling an edit does not touch the accepted
    ''' baseline.
    ''' </summary>
    Private m_OldPymt_ID As System.Nullable(Of Decimal)
    Private m_OldSale_ID As System.Nullable(Of Decimal)
    Private m_OldCust_ID As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldPay_DT As System.Nullable(Of Date)
    Private m_OldRef_Sale_Pay_CD As String
    Private m_OldRef_Card_CO_CD As String
    Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
    Private m_OldCheck_TX As String
    Private m_OldDoc_Num_TX As String
    Private m_OldRef_TX As String
    Private m_OldAPROVCODE_TX As String
    Private m_OldAPPROVMSG_TX As String
    Private m_OldTransactionUID As String
    Private m_OldSig_BT() As Byte
    Private m_OldAmnt_On_GC As System.Nullable(Of Decimal)
    Private m_OldCust_Name As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldActiv_YN As String
    Private m_OldAcqRefData As String
    Private m_OldProcessData As String
    Private m_OldName_TX As String
    Private m_OldPOS_Sale_NR As System.Nullable(Of Decimal)
    Private m_OldInvoice_ID As String
    Private m_OldInvoiceNo_TX As String

    ''' <summary>
    ''' Starts an edit session by saving the current values so CancelEdit can roll back to them.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The guard makes nested or repeated BeginEdit calls keep the first snapshot; a second
        ' call while already editing does not overwrite it with values that were changed in
        ' between.
        If Not m_Editing Then
            m_OldPymt_ID = m_Pymt_ID
            m_OldSale_ID = m_Sale_ID
            m_OldCust_ID = m_Cust_ID
            m_OldStore_ID = m_Store_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldPay_DT = m_Pay_DT
            m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
            m_OldRef_Card_CO_CD = m_Ref_Card_CO_CD
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldCheck_TX = m_Check_TX
            m_OldDoc_Num_TX = m_Doc_Num_TX
            m_OldRef_TX = m_Ref_TX
            m_OldAPROVCODE_TX = m_APROVCODE_TX
            m_OldAPPROVMSG_TX = m_APPROVMSG_TX
            m_OldTransactionUID = m_TransactionUID
            m_OldSig_BT = m_Sig_BT
            m_OldAmnt_On_GC = m_Amnt_On_GC
            m_OldCust_Name = m_Cust_Name
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldAcqRefData = m_AcqRefData
            m_OldProcessData = m_ProcessData
            m_OldName_TX = m_Name_TX
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldInvoice_ID = m_Invoice_ID
            m_OldInvoiceNo_TX = m_InvoiceNo_TX
        End If
        ' Set outside the guard, so the flag ends true whether or not a snapshot was taken.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Ends an edit session by restoring the values saved by BeginEdit, then clears the editing
    ''' flag.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Restores straight into the fields, bypassing the setters, so no property-changed
            ' notices fire for the rolled-back values.
            m_Pymt_ID = m_OldPymt_ID
            m_Sale_ID = m_OldSale_ID
            m_Cust_ID = m_OldCust_ID
            m_Store_ID = m_OldStore_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Pay_DT = m_OldPay_DT
            m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
            m_Ref_Card_CO_CD = m_OldRef_Card_CO_CD
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Check_TX = m_OldCheck_TX
            m_Doc_Num_TX = m_OldDoc_Num_TX
            m_Ref_TX = m_OldRef_TX
            m_APROVCODE_TX = m_OldAPROVCODE_TX
            m_APPROVMSG_TX = m_OldAPPROVMSG_TX
            m_TransactionUID = m_OldTransactionUID
            m_Sig_BT = m_OldSig_BT
            m_Amnt_On_GC = m_OldAmnt_On_GC
            m_Cust_Name = m_OldCust_Name
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_AcqRefData = m_OldAcqRefData
            m_ProcessData = m_OldProcessData
            m_Name_TX = m_OldName_TX
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Invoice_ID = m_OldInvoice_ID
            m_InvoiceNo_TX = m_OldInvoiceNo_TX
        End If

        'If its new, remove from parent control
        If m_NewObject And Not m_ParentList Is Nothing Then
            ' This removal sits outside the m_Editing check, so a new object with a parent list is
            ' removed even when CancelEdit is called without a prior BeginEdit. If ParentList is
            ' Nothing, nothing is removed.
            m_ParentList.Remove(Me)
        End If

        ' Cleared in every case, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

    ''' <summary>
    ''' Plain get and set with no notice. LoadDataFromDto copies it from the dto and GetDto copies
    ''' it back.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Key value, also returned by PkId. Like the other nullable properties, its setter only
    ''' assigns and notifies when the stored value actually changes.
    ''' </summary>
    Public Property Pymt_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Pymt_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three change cases: empty to a value, a value to empty, or one value to a different
            ' value. Setting empty over empty, or a value equal to the current one, does nothing
            ' and raises no notice.
            If Value.HasValue And Not m_Pymt_ID.HasValue Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf m_Pymt_ID.HasValue And Not Value.HasValue Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf Value.HasValue AndAlso m_Pymt_ID.HasValue AndAlso Not (Value.Equals(m_Pymt_ID)) Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as Pymt_ID; assigning the current sale id again leaves the object
    ''' unchanged.
    ''' </summary>
    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue And Not Value.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not (Value.Equals(m_Sale_ID)) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not (Value.Equals(m_Cust_ID)) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule; clearing a store id that was set counts as a change and notifies.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not (Value.Equals(m_Store_ID)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read by Desc_TX and Amount_PosNeg_NR. Changing it notifies only "Amnt_NR", not the
    ''' calculated properties. The scale rule applies, so 12.5 over a stored 12.50 is ignored.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not (Value.Equals(m_Amnt_NR)) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Required by Desc_TX. Date equality compares ticks only and ignores Kind, so the same instant
    ''' assigned with a different Kind does not count as a change.
    ''' </summary>
    Public Property Pay_DT() As System.Nullable(Of Date)
        Get
            Return m_Pay_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Pay_DT.HasValue Then
                m_Pay_DT = Value
                NotifyPropertyChanged("Pay_DT")
            ElseIf m_Pay_DT.HasValue And Not Value.HasValue Then
                m_Pay_DT = Value
                NotifyPropertyChanged("Pay_DT")
            ElseIf Value.HasValue AndAlso m_Pay_DT.HasValue AndAlso Not (Value.Equals(m_Pay_DT)) Then
                m_Pay_DT = Value
                NotifyPropertyChanged("Pay_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setters treat Nothing and "" as the same empty state: assigning "" over Nothing, or
    ''' Nothing over "", stores nothing and raises no notice. The stored form of an empty value
    ''' therefore stays as it was first set.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal Value As String)
            ' Empty to non-empty, non-empty to empty, or one non-empty string to a different one;
            ' these are the only three cases that assign.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not (Value.Equals(m_Ref_Sale_Pay_CD)) Then
                m_Ref_Sale_Pay_CD = Value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Card company code, shown in Desc_TX; same empty-equivalence and case-sensitive change rules
    ''' as Ref_Sale_Pay_CD.
    ''' </summary>
    Public Property Ref_Card_CO_CD() As String
        Get
            Return m_Ref_Card_CO_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Card_CO_CD) Then
                m_Ref_Card_CO_CD = Value
                NotifyPropertyChanged("Ref_Card_CO_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Card_CO_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Card_CO_CD = Value
                NotifyPropertyChanged("Ref_Card_CO_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Card_CO_CD) AndAlso Not (Value.Equals(m_Ref_Card_CO_CD)) Then
                m_Ref_Card_CO_CD = Value
                NotifyPropertyChanged("Ref_Card_CO_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as the other nullable numeric properties.
    ''' </summary>
    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Reg_Num_NR.HasValue Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR.HasValue And Not Value.HasValue Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not (Value.Equals(m_Reg_Num_NR)) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Feeds Name_TXWithCheckNo. Clearing it to "" or Nothing removes the check suffix there, but
    ''' only "Check_TX" is named in the notice.
    ''' </summary>
    Public Property Check_TX() As String
        Get
            Return m_Check_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Check_TX) Then
                m_Check_TX = Value
                NotifyPropertyChanged("Check_TX")
            ElseIf Not String.IsNullOrEmpty(m_Check_TX) And String.IsNullOrEmpty(Value) Then
                m_Check_TX = Value
                NotifyPropertyChanged("Check_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Check_TX) AndAlso Not (Value.Equals(m_Check_TX)) Then
                m_Check_TX = Value
                NotifyPropertyChanged("Check_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last part of Desc_TX; with the empty-equivalence rule, a Nothing and an empty document
    ''' number look the same there.
    ''' </summary>
    Public Property Doc_Num_TX() As String
        Get
            Return m_Doc_Num_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Doc_Num_TX) Then
                m_Doc_Num_TX = Value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(m_Doc_Num_TX) And String.IsNullOrEmpty(Value) Then
                m_Doc_Num_TX = Value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Doc_Num_TX) AndAlso Not (Value.Equals(m_Doc_Num_TX)) Then
                m_Doc_Num_TX = Value
                NotifyPropertyChanged("Doc_Num_TX")
            End If
        End Set
    End Property

    Public Property Ref_TX() As String
        Get
            Return m_Ref_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_TX) Then
                m_Ref_TX = Value
                NotifyPropertyChanged("Ref_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ref_TX) And String.IsNullOrEmpty(Value) Then
                m_Ref_TX = Value
                NotifyPropertyChanged("Ref_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_TX) AndAlso Not (Value.Equals(m_Ref_TX)) Then
                m_Ref_TX = Value
                NotifyPropertyChanged("Ref_TX")
            End If
        End Set
    End Property

    Public Property APROVCODE_TX() As String
        Get
            Return m_APROVCODE_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_APROVCODE_TX) Then
                m_APROVCODE_TX = Value
                NotifyPropertyChanged("APROVCODE_TX")
            ElseIf Not String.IsNullOrEmpty(m_APROVCODE_TX) And String.IsNullOrEmpty(Value) Then
                m_APROVCODE_TX = Value
                NotifyPropertyChanged("APROVCODE_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_APROVCODE_TX) AndAlso Not (Value.Equals(m_APROVCODE_TX)) Then
                m_APROVCODE_TX = Value
                NotifyPropertyChanged("APROVCODE_TX")
            End If
        End Set
    End Property

    Public Property APPROVMSG_TX() As String
        Get
            Return m_APPROVMSG_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_APPROVMSG_TX) Then
                m_APPROVMSG_TX = Value
                NotifyPropertyChanged("APPROVMSG_TX")
            ElseIf Not String.IsNullOrEmpty(m_APPROVMSG_TX) And String.IsNullOrEmpty(Value) Then
                m_APPROVMSG_TX = Value
                NotifyPropertyChanged("APPROVMSG_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_APPROVMSG_TX) AndAlso Not (Value.Equals(m_APPROVMSG_TX)) Then
                m_APPROVMSG_TX = Value
                NotifyPropertyChanged("APPROVMSG_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any non-empty text is accepted, and changes are detected by ordinal comparison like the
    ''' other strings.
    ''' </summary>
    Public Property TransactionUID() As String
        Get
            Return m_TransactionUID
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TransactionUID) Then
                m_TransactionUID = Value
                NotifyPropertyChanged("TransactionUID")
            ElseIf Not String.IsNullOrEmpty(m_TransactionUID) And String.IsNullOrEmpty(Value) Then
                m_TransactionUID = Value
                NotifyPropertyChanged("TransactionUID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TransactionUID) AndAlso Not (Value.Equals(m_TransactionUID)) Then
                m_TransactionUID = Value
                NotifyPropertyChanged("TransactionUID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Always assigns and notifies, even when the same array, or an array with equal bytes, is
    ''' assigned again.
    ''' </summary>
    Public Property Sig_BT() As Byte()
        Get
            Return m_Sig_BT
        End Get
        Set(ByVal Value As Byte())
            m_Sig_BT = Value
            NotifyPropertyChanged("Sig_BT")
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule as Amnt_NR, including the scale rule for decimals.
    ''' </summary>
    Public Property Amnt_On_GC() As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_On_GC
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Amnt_On_GC.HasValue Then
                m_Amnt_On_GC = Value
                NotifyPropertyChanged("Amnt_On_GC")
            ElseIf m_Amnt_On_GC.HasValue And Not Value.HasValue Then
                m_Amnt_On_GC = Value
                NotifyPropertyChanged("Amnt_On_GC")
            ElseIf Value.HasValue AndAlso m_Amnt_On_GC.HasValue AndAlso Not (Value.Equals(m_Amnt_On_GC)) Then
                m_Amnt_On_GC = Value
                NotifyPropertyChanged("Amnt_On_GC")
            End If
        End Set
    End Property

    Public Property Cust_Name() As String
        Get
            Return m_Cust_Name
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cust_Name) Then
                m_Cust_Name = Value
                NotifyPropertyChanged("Cust_Name")
            ElseIf Not String.IsNullOrEmpty(m_Cust_Name) And String.IsNullOrEmpty(Value) Then
                m_Cust_Name = Value
                NotifyPropertyChanged("Cust_Name")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Cust_Name) AndAlso Not (Value.Equals(m_Cust_Name)) Then
                m_Cust_Name = Value
                NotifyPropertyChanged("Cust_Name")
            End If
        End Set
    End Property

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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not (Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date property using the same tick comparison as Pay_DT.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not (Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not (Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not (Value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is stored. Changing from "N" to "n" counts as a change under the ordinal
    ''' comparison.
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not (Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property AcqRefData() As String
        Get
            Return m_AcqRefData
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_AcqRefData) Then
                m_AcqRefData = Value
                NotifyPropertyChanged("AcqRefData")
            ElseIf Not String.IsNullOrEmpty(m_AcqRefData) And String.IsNullOrEmpty(Value) Then
                m_AcqRefData = Value
                NotifyPropertyChanged("AcqRefData")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_AcqRefData) AndAlso Not (Value.Equals(m_AcqRefData)) Then
                m_AcqRefData = Value
                NotifyPropertyChanged("AcqRefData")
            End If
        End Set
    End Property

    Public Property ProcessData() As String
        Get
            Return m_ProcessData
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ProcessData) Then
                m_ProcessData = Value
                NotifyPropertyChanged("ProcessData")
            ElseIf Not String.IsNullOrEmpty(m_ProcessData) And String.IsNullOrEmpty(Value) Then
                m_ProcessData = Value
                NotifyPropertyChanged("ProcessData")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ProcessData) AndAlso Not (Value.Equals(m_ProcessData)) Then
                m_ProcessData = Value
                NotifyPropertyChanged("ProcessData")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Base text for Name_TXWithCheckNo; same string rules as the other text properties.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not (Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change-only rule; assigning the current number again does nothing.
    ''' </summary>
    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_POS_Sale_NR.HasValue Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf m_POS_Sale_NR.HasValue And Not Value.HasValue Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Value.HasValue AndAlso m_POS_Sale_NR.HasValue AndAlso Not (Value.Equals(m_POS_Sale_NR)) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
    End Property

    Public Property Invoice_ID() As String
        Get
            Return m_Invoice_ID
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Invoice_ID) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf Not String.IsNullOrEmpty(m_Invoice_ID) And String.IsNullOrEmpty(Value) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Invoice_ID) AndAlso Not (Value.Equals(m_Invoice_ID)) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last field in the set; same string rules as the other text properties.
    ''' </summary>
    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(Value) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) AndAlso Not (Value.Equals(m_InvoiceNo_TX)) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the Org snapshot and have no setters; only AcceptChanges
    ''' updates the fields behind them.
    ''' </summary>
    Public ReadOnly Property OriginalPymt_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPymt_ID
        End Get
    End Property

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

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPay_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgPay_DT
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
        Get
            Return m_OrgRef_Sale_Pay_CD
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Card_CO_CD() As String
        Get
            Return m_OrgRef_Card_CO_CD
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCheck_TX() As String
        Get
            Return m_OrgCheck_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDoc_Num_TX() As String
        Get
            Return m_OrgDoc_Num_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_TX() As String
        Get
            Return m_OrgRef_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAPROVCODE_TX() As String
        Get
            Return m_OrgAPROVCODE_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAPPROVMSG_TX() As String
        Get
            Return m_OrgAPPROVMSG_TX
        End Get
    End Property

    Public ReadOnly Property OriginalTransactionUID() As String
        Get
            Return m_OrgTransactionUID
        End Get
    End Property

    ''' <summary>
    ''' Returns the array stored at the last AcceptChanges. It is the same array as Sig_BT until
    ''' Sig_BT is given a new one.
    ''' </summary>
    Public ReadOnly Property OriginalSig_BT() As Byte()
        Get
            Return m_OrgSig_BT
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_On_GC() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_On_GC
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Name() As String
        Get
            Return m_OrgCust_Name
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalAcqRefData() As String
        Get
            Return m_OrgAcqRefData
        End Get
    End Property

    Public ReadOnly Property OriginalProcessData() As String
        Get
            Return m_OrgProcessData
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_ID() As String
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoiceNo_TX() As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property

    ''' <summary>
    ''' Primary key for the base class, returned as the nullable Pymt_ID boxed into Object; an empty
    ''' Pymt_ID comes back as Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Pymt_ID
        End Get
    End Property

    ''' <summary>
    ''' Convenience overload that loads and accepts, so the loaded values become the Original
    ''' baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_CustomerPymt)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fills this object from a dto. Values go through the property setters, so the change-only
    ''' rules decide which fields are assigned and notified.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_CustomerPymt, Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket the property assignments, and AcceptChanges comes
        ' only after EndDataLoad.
        Me.StartDataLoad()
        ' Keeps a reference to the incoming dto; a later GetDto replaces it with a new instance.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Because setters skip equal values, loading a dto whose string is Nothing over a current
        ' "" keeps ""; numeric values equal apart from scale keep the current scale.
        Me.Pymt_ID = dto.Pymt_ID
        Me.Sale_ID = dto.Sale_ID
        Me.Cust_ID = dto.Cust_ID
        Me.Store_ID = dto.Store_ID
        Me.Amnt_NR = dto.Amnt_NR
        Me.Pay_DT = dto.Pay_DT
        Me.Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
        Me.Ref_Card_CO_CD = dto.Ref_Card_CO_CD
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.Check_TX = dto.Check_TX
        Me.Doc_Num_TX = dto.Doc_Num_TX
        Me.Ref_TX = dto.Ref_TX
        Me.APROVCODE_TX = dto.APROVCODE_TX
        Me.APPROVMSG_TX = dto.APPROVMSG_TX
        Me.TransactionUID = dto.TransactionUID
        ' The only assignment in this load that always notifies, whatever its value.
        Me.Sig_BT = dto.Sig_BT
        Me.Amnt_On_GC = dto.Amnt_On_GC
        Me.Cust_Name = dto.Cust_Name
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.AcqRefData = dto.AcqRefData
        Me.ProcessData = dto.ProcessData
        Me.Name_TX = dto.Name_TX
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Invoice_ID = dto.Invoice_ID
        Me.InvoiceNo_TX = dto.InvoiceNo_TX
        Me.EndDataLoad()
        ' With Accept False, the Org fields keep their earlier values, so the Original properties
        ' show the state before this load and the loaded values stay pending.
        If Accept Then Me.AcceptChanges()

        ' Child loading runs last, after the accept decision, so children load against a parent
        ' already in its final state.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto from the current values for sending back, marking it as an insert or a
    ''' change.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_CustomerPymt
        ' A new dto is made on every call and stored in m_Dto, so earlier dtos returned by this
        ' method are not updated later.
        m_Dto = New PosCommon.dtoV_CustomerPymt
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes precedence: an inserted object sets only IsInserted, even if it also has
        ' changes; HasChanges is set only for objects not marked inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Pymt_ID = Me.Pymt_ID
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Pay_DT = Me.Pay_DT
        m_Dto.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
        m_Dto.Ref_Card_CO_CD = Me.Ref_Card_CO_CD
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.Check_TX = Me.Check_TX
        m_Dto.Doc_Num_TX = Me.Doc_Num_TX
        m_Dto.Ref_TX = Me.Ref_TX
        m_Dto.APROVCODE_TX = Me.APROVCODE_TX
        m_Dto.APPROVMSG_TX = Me.APPROVMSG_TX
        m_Dto.TransactionUID = Me.TransactionUID
        ' The dto receives the same array reference, not a copy of the bytes.
        m_Dto.Sig_BT = Me.Sig_BT
        m_Dto.Amnt_On_GC = Me.Amnt_On_GC
        m_Dto.Cust_Name = Me.Cust_Name
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.AcqRefData = Me.AcqRefData
        m_Dto.ProcessData = Me.ProcessData
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Invoice_ID = Me.Invoice_ID
        m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX

        ' Child dtos are gathered after every field is copied, so they see a complete parent dto
        ' in m_Dto.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Returns a new object with the same field values but its own identity. It is built through
    ''' the parameterless constructor, so LoadNew runs first.
    ''' </summary>
    Public Function GetClone() As V_CustomerPymt
        Dim o As New V_CustomerPymt
        ' A new GUID keeps the clone from matching its source by DtoGUID.
        o.DtoGUID = System.Guid.NewGuid()
        ' Values go through the clone's setters, so they raise notices on the clone. AcceptChanges
        ' is not called here, so the clone's Original properties are not set by this copy.
        o.Pymt_ID = Me.Pymt_ID
        o.Sale_ID = Me.Sale_ID
        o.Cust_ID = Me.Cust_ID
        o.Store_ID = Me.Store_ID
        o.Amnt_NR = Me.Amnt_NR
        o.Pay_DT = Me.Pay_DT
        o.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
        o.Ref_Card_CO_CD = Me.Ref_Card_CO_CD
        o.Reg_Num_NR = Me.Reg_Num_NR
        o.Check_TX = Me.Check_TX
        o.Doc_Num_TX = Me.Doc_Num_TX
        o.Ref_TX = Me.Ref_TX
        o.APROVCODE_TX = Me.APROVCODE_TX
        o.APPROVMSG_TX = Me.APPROVMSG_TX
        o.TransactionUID = Me.TransactionUID
        ' The clone shares the signature array with this object.
        o.Sig_BT = Me.Sig_BT
        o.Amnt_On_GC = Me.Amnt_On_GC
        o.Cust_Name = Me.Cust_Name
        o.Creat_BY = Me.Creat_BY
        o.Creat_DT = Me.Creat_DT
        o.Mod_BY = Me.Mod_BY
        o.Mod_DT = Me.Mod_DT
        o.Activ_YN = Me.Activ_YN
        o.AcqRefData = Me.AcqRefData
        o.ProcessData = Me.ProcessData
        o.Name_TX = Me.Name_TX
        o.POS_Sale_NR = Me.POS_Sale_NR
        o.Invoice_ID = Me.Invoice_ID
        o.InvoiceNo_TX = Me.InvoiceNo_TX

        ' IsDeleted, ParentList and m_Dto are not copied, so the clone belongs to no collection
        ' until ParentList is set.
        Return o
    End Function


End Class
