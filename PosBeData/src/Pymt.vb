' Holds one payment record as a change-tracking business object. Data comes in through
' LoadDataFromDto or the all-fields constructor, and goes out through GetDto or GetClone. Each
' property setter stores a value and raises NotifyPropertyChanged only when the value actually
' changes. Three sets of fields back each property: the current value, an "Old" snapshot that
' BeginEdit saves and CancelEdit restores, and an "Org" baseline that AcceptChanges sets and the
' Original* properties expose. ParentList links the object to its owning PymtCollection.
' CancelEdit uses that link to remove a new object, and PymtNameUsingSetting uses it to reach
' display settings.
Imports PosCommon
Imports GalriVik

''' <summary>
''' Uses NotifyPropertyChanged, m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges,
''' StartDataLoad, EndDataLoad, LoadNew and the child-DTO hooks without declaring them, so they come
''' from BaseBizDataObject. Every field is listed four times (constructor, AcceptChanges, BeginEdit,
''' CancelEdit) and again in LoadDataFromDto, GetDto and GetClone. A new column must be added to all
''' of these lists, or undo, baseline tracking and DTO round-trips will silently drop it.
''' </summary>
Public Class Pymt
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity that travels with the object to and from dtoPymt. LoadDataFromDto copies it in,
    ''' GetDto copies it out, and GetClone replaces it with a fresh Guid so a clone never shares the
    ''' source's identity.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently loaded by LoadDataFromDto or built by GetDto. GetDto replaces it
    ''' with a new instance on each call, so it is not a stable reference across calls.
    ''' </summary>
    Private m_Dto As dtoPymt

    ''' <summary>
    ''' Has no As clause, so it is typed Object. It builds a one-line summary from the payment date,
    ''' amount, card company code and document number, joined by single spaces.
    ''' </summary>
    Public ReadOnly Property Desc_TX
        Get
            ' Needs Pay_DT and Amnt_NR to have values, because .Value on an empty Nullable throws
            ' InvalidOperationException. The "c2" format gives two-decimal currency in the current
            ' culture; under en-US an amount of 12.5 becomes "$12.50". The two code strings are
            ' joined with String +, which treats Nothing as empty text, so a missing card code
            ' leaves two adjacent spaces rather than failing.
            Return Me.Pay_DT.Value.ToShortDateString + " " + Me.Amnt_NR.Value.ToString("c2") + " " + Me.Ref_Card_CO_CD + " " + Me.Doc_Num_TX
        End Get
    End Property
    ''' <summary>
    ''' Returns the label to show for this payment's type, typed Object because there is no As
    ''' clause. Two specific codes take their labels from the POS settings reached through the
    ''' parent collection, and every other code falls back to the record's own Name_TX.
    ''' </summary>
    Public ReadOnly Property PymtNameUsingSetting()
        Get
            ' Matches the exact codes "EBT" and "EBTDEBIT" with =, so a code stored with different
            ' letter case or trailing spaces takes the Name_TX branch instead.
            If Ref_Sale_Pay_CD = "EBT" Then
                ' Only these two settings branches walk ParentList.DataManager.PosSettings. A
                ' payment with either code needs ParentList assigned first, or this line
                ' dereferences Nothing and throws NullReferenceException.
                Return ParentList.DataManager.PosSettings.DisplayValueFoodstamps
            ElseIf Ref_Sale_Pay_CD = "EBTDEBIT" Then
                Return ParentList.DataManager.PosSettings.DisplayValueEBTDebit
            Else
                ' Name_TX may be Nothing, for example when a DTO supplied an empty name (see the
                ' setter rules), and the caller then receives Nothing.
                Return Name_TX
            End If
        End Get
    End Property
    ''' <summary>
    ''' The parameterless path used for brand-new payments and by GetClone. It delegates all
    ''' initialisation to the inherited LoadNew.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Builds a payment from a full set of column values, one parameter per backing field and in
    ''' the same order as the field declarations. Unlike the parameterless constructor, it does not
    ''' call LoadNew.
    ''' </summary>
    Public Sub New(ByVal nPymt_ID As Nullable(Of Decimal), ByVal nSale_ID As Nullable(Of Decimal), ByVal nCust_ID As Nullable(Of Decimal), ByVal nStore_ID As Nullable(Of Decimal), ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nPay_DT As Nullable(Of DateTime), ByVal nRef_Sale_Pay_CD As String, ByVal nRef_Card_CO_CD As String, ByVal nReg_Num_NR As Nullable(Of Decimal), ByVal nCheck_TX As String, ByVal nDoc_Num_TX As String, ByVal nRef_TX As String, ByVal nAPROVCODE_TX As String, ByVal nAPPROVMSG_TX As String, ByVal nTransactionUID As String, ByVal nSig_BT() As Byte, ByVal nAmnt_On_GC As Nullable(Of Decimal), ByVal nCust_Name As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nActiv_YN As String, ByVal nAcqRefData As String, ByVal nProcessData As String, ByVal nTVR_Data As String, ByVal nAID_Data As String, ByVal nIAD_Data As String, ByVal nTSI_Data As String, ByVal nARC_Data As String, ByVal nCVM_Data As String, ByVal nEntry_Method As String, ByVal nTC_Data As String, ByVal nEMVApplicationPreferredName As String, ByVal nName_TX As String, ByVal nPOS_Sale_NR As Nullable(Of Decimal), ByVal nFinance_Charge_DT As Nullable(Of DateTime), ByVal nPymtDtlsAmnt_NR As Nullable(Of Decimal))
        ' Writes backing fields directly instead of going through the properties. As a result,
        ' construction raises no NotifyPropertyChanged, and the Org baseline stays at Nothing
        ' until AcceptChanges is called.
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
        ' Stores the caller's array reference, not a copy, so later changes to the contents of
        ' nSig_BT are visible through Sig_BT.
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
        m_TVR_Data = nTVR_Data
        m_AID_Data = nAID_Data
        m_IAD_Data = nIAD_Data
        m_TSI_Data = nTSI_Data
        m_ARC_Data = nARC_Data
        m_CVM_Data = nCVM_Data
        m_Entry_Method = nEntry_Method
        m_TC_Data = nTC_Data
        m_EMVApplicationPreferredName = nEMVApplicationPreferredName
        m_Name_TX = nName_TX
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Finance_Charge_DT = nFinance_Charge_DT
        m_PymtDtlsAmnt_NR = nPymtDtlsAmnt_NR
    End Sub

    ''' <summary>
    ''' Friend, so code elsewhere in the assembly, such as the collection itself, can attach the
    ''' payment without going through the property. CancelEdit and PymtNameUsingSetting both read
    ''' this field or the property over it.
    ''' </summary>
    Friend m_ParentList As PymtCollection
    ''' <summary>
    ''' Plain pass-through with no change notification and no check that the collection actually
    ''' contains this payment.
    ''' </summary>
    Public Property ParentList As PymtCollection
        Get
            Return m_ParentList
        End Get
        Set(value As PymtCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline reported by the Original* properties. Loading
    ''' through LoadDataFromDto with Accept True calls it automatically. The base AcceptChanges runs
    ''' only after every Org field is written, so any base logic that compares or resets state sees
    ''' the new baseline.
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
        ' Arrays are reference types, so the baseline and the current value share one Byte array.
        ' Editing its bytes in place changes OriginalSig_BT too, and only assigning a new array
        ' keeps the two distinct.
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
        m_OrgTVR_Data = m_TVR_Data
        m_OrgAID_Data = m_AID_Data
        m_OrgIAD_Data = m_IAD_Data
        m_OrgTSI_Data = m_TSI_Data
        m_OrgARC_Data = m_ARC_Data
        m_OrgCVM_Data = m_CVM_Data
        m_OrgEntry_Method = m_Entry_Method
        m_OrgTC_Data = m_TC_Data
        m_OrgEMVApplicationPreferredName = m_EMVApplicationPreferredName
        m_OrgName_TX = m_Name_TX
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgFinance_Charge_DT = m_Finance_Charge_DT
        m_OrgPymtDtlsAmnt_NR = m_PymtDtlsAmnt_NR

        ' Must stay last. If it moved above the copies, the base class would finish its accept
        ' step while the Org fields still held the previous baseline.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Starts an undoable edit by saving the current values into the Old fields. Together with
    ''' CancelEdit this follows the IEditableObject-style begin/cancel pattern that data-bound grids
    ''' drive.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit of an edit session. A second
        ' BeginEdit, as bound controls often issue, keeps the earlier snapshot, so CancelEdit
        ' still rolls back to the state before the first call.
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
            m_OldTVR_Data = m_TVR_Data
            m_OldAID_Data = m_AID_Data
            m_OldIAD_Data = m_IAD_Data
            m_OldTSI_Data = m_TSI_Data
            m_OldARC_Data = m_ARC_Data
            m_OldCVM_Data = m_CVM_Data
            m_OldEntry_Method = m_Entry_Method
            m_OldTC_Data = m_TC_Data
            m_OldEMVApplicationPreferredName = m_EMVApplicationPreferredName
            m_OldName_TX = m_Name_TX
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldFinance_Charge_DT = m_Finance_Charge_DT
            m_OldPymtDtlsAmnt_NR = m_PymtDtlsAmnt_NR
        End If
        ' Set unconditionally, so repeated calls leave the object in editing mode without touching
        ' the snapshot.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot, then detaches a new, uncommitted object from its
    ''' parent list.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without a prior BeginEdit, the Old fields could hold stale or default values, so the
        ' restore is skipped. The restore assigns fields directly, so bound views receive no
        ' NotifyPropertyChanged for the reverted values.
        If m_Editing Then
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
            m_TVR_Data = m_OldTVR_Data
            m_AID_Data = m_OldAID_Data
            m_IAD_Data = m_OldIAD_Data
            m_TSI_Data = m_OldTSI_Data
            m_ARC_Data = m_OldARC_Data
            m_CVM_Data = m_OldCVM_Data
            m_Entry_Method = m_OldEntry_Method
            m_TC_Data = m_OldTC_Data
            m_EMVApplicationPreferredName = m_OldEMVApplicationPreferredName
            m_Name_TX = m_OldName_TX
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Finance_Charge_DT = m_OldFinance_Charge_DT
            m_PymtDtlsAmnt_NR = m_OldPymtDtlsAmnt_NR
        End If

        ' Runs whether or not an edit was active. Any CancelEdit on an object flagged as new and
        ' attached to a collection removes it, which is how an abandoned new grid row disappears.
        ' The And here evaluates both operands, which is harmless because neither has side
        ' effects.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so a following BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Settable by callers. GetClone uses this to give the copy a new Guid, and LoadDataFromDto
    ''' copies the DTO's value in.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    '  Back-end storage for properties
    Private m_Pymt_ID As Nullable(Of Decimal)
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Pay_DT As Nullable(Of DateTime)
    Private m_Ref_Sale_Pay_CD As String
    Private m_Ref_Card_CO_CD As String
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_Check_TX As String
    Private m_Doc_Num_TX As String
    Private m_Ref_TX As String
    Private m_APROVCODE_TX As String
    Private m_APPROVMSG_TX As String
    Private m_TransactionUID As String
    ''' <summary>
    ''' The only reference-type value field besides the strings. Its setter, snapshot, baseline, DTO
    ''' copy and clone all share the array instance rather than copying bytes.
    ''' </summary>
    Private m_Sig_BT() As Byte
    Private m_Amnt_On_GC As Nullable(Of Decimal)
    Private m_Cust_Name As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_AcqRefData As String
    Private m_ProcessData As String
    Private m_TVR_Data As String
    Private m_AID_Data As String
    Private m_IAD_Data As String
    Private m_TSI_Data As String
    Private m_ARC_Data As String
    Private m_CVM_Data As String
    Private m_Entry_Method As String
    Private m_TC_Data As String
    Private m_EMVApplicationPreferredName As String
    Private m_Name_TX As String
    Private m_POS_Sale_NR As Nullable(Of Decimal)
    Private m_Finance_Charge_DT As Nullable(Of DateTime)
    Private m_PymtDtlsAmnt_NR As Nullable(Of Decimal)

    ' Primary key Property
    Public Property Pymt_ID() As Nullable(Of Decimal)
        Get
            ' Both branches give the same result: in a Nullable(Of Decimal) context, Return
            ' Nothing produces an empty Nullable, not zero, so an unsaved payment reports no key
            ' at all. PkId reads this property.
            If Not m_Pymt_ID.HasValue Then
                Return Nothing
            Else
                Return m_Pymt_ID
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' The setter uses three branches so that notification fires only on a real change.
            ' Empty to value notifies, value to empty notifies, and value to a different value
            ' notifies. For example, setting Nothing over Nothing, or 7 over 7, falls through
            ' every branch and raises nothing. The same pattern repeats in every Nullable property
            ' below.
            If value.HasValue And Not m_Pymt_ID.HasValue Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf Not value.HasValue And m_Pymt_ID.HasValue Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf value.HasValue AndAlso m_Pymt_ID.HasValue AndAlso Not value.Equals(m_Pymt_ID) Then
                m_Pymt_ID = value
                NotifyPropertyChanged("Pymt_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Pymt_ID pattern. An unset sale reference reads back as an empty Nullable, not
    ''' zero.
    ''' </summary>
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            If Not m_Sale_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sale_ID
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Not value.HasValue And m_Sale_ID.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not value.Equals(m_Sale_ID) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_ID
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Not value.HasValue And m_Cust_ID.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not value.Equals(m_Cust_ID) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not value.HasValue And m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Desc_TX reads this as .Value, so it must be set before that summary is requested.
    ''' </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Amnt_NR
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Not value.HasValue And m_Amnt_NR.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Desc_TX reads this as .Value and shows only its short date part. DateTime equality compares
    ''' ticks only, so assigning the same instant with a different DateTimeKind is treated as no
    ''' change and the stored Kind is kept.
    ''' </summary>
    Public Property Pay_DT() As Nullable(Of DateTime)
        Get
            If Not m_Pay_DT.HasValue Then
                Return Nothing
            Else
                Return m_Pay_DT
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And Not m_Pay_DT.HasValue Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf Not value.HasValue And m_Pay_DT.HasValue Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf value.HasValue AndAlso m_Pay_DT.HasValue AndAlso Not value.Equals(m_Pay_DT) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds the payment-type code that PymtNameUsingSetting tests against "EBT" and "EBTDEBIT".
    ''' </summary>
    Public Property Ref_Sale_Pay_CD() As String
        Get
            ' String getters return the stored reference as is. Unlike the Nullable getters there
            ' is no normalisation, so callers may see either Nothing or "".
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(value As String)
            ' String.IsNullOrEmpty treats Nothing and "" alike. If the field is Nothing and "" is
            ' assigned, no branch matches, so the field stays Nothing and nothing is raised. If
            ' the field is "CASH" and "" is assigned, the second branch stores "" and notifies.
            ' The same logic repeats in every String property below.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not value.Equals(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Its value appears in the Desc_TX summary between the amount and the document number.
    ''' </summary>
    Public Property Ref_Card_CO_CD() As String
        Get
            Return m_Ref_Card_CO_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Card_CO_CD) Then
                m_Ref_Card_CO_CD = value
                NotifyPropertyChanged("Ref_Card_CO_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Card_CO_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Card_CO_CD = value
                NotifyPropertyChanged("Ref_Card_CO_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Card_CO_CD) AndAlso Not value.Equals(m_Ref_Card_CO_CD) Then
                m_Ref_Card_CO_CD = value
                NotifyPropertyChanged("Ref_Card_CO_CD")
            End If
        End Set
    End Property
    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Num_NR.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Num_NR
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Reg_Num_NR.HasValue Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Not value.HasValue And m_Reg_Num_NR.HasValue Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same null-or-empty change rules as Ref_Sale_Pay_CD, so an empty check text never
    ''' overwrites a Nothing one.
    ''' </summary>
    Public Property Check_TX() As String
        Get
            Return m_Check_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Check_TX) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            ElseIf Not String.IsNullOrEmpty(m_Check_TX) And String.IsNullOrEmpty(value) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Check_TX) AndAlso Not value.Equals(m_Check_TX) Then
                m_Check_TX = value
                NotifyPropertyChanged("Check_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last segment of the Desc_TX summary.
    ''' </summary>
    Public Property Doc_Num_TX() As String
        Get
            Return m_Doc_Num_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Doc_Num_TX) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(m_Doc_Num_TX) And String.IsNullOrEmpty(value) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Doc_Num_TX) AndAlso Not value.Equals(m_Doc_Num_TX) Then
                m_Doc_Num_TX = value
                NotifyPropertyChanged("Doc_Num_TX")
            End If
        End Set
    End Property
    Public Property Ref_TX() As String
        Get
            Return m_Ref_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_TX) Then
                m_Ref_TX = value
                NotifyPropertyChanged("Ref_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ref_TX) And String.IsNullOrEmpty(value) Then
                m_Ref_TX = value
                NotifyPropertyChanged("Ref_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_TX) AndAlso Not value.Equals(m_Ref_TX) Then
                m_Ref_TX = value
                NotifyPropertyChanged("Ref_TX")
            End If
        End Set
    End Property
    Public Property APROVCODE_TX() As String
        Get
            Return m_APROVCODE_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_APROVCODE_TX) Then
                m_APROVCODE_TX = value
                NotifyPropertyChanged("APROVCODE_TX")
            ElseIf Not String.IsNullOrEmpty(m_APROVCODE_TX) And String.IsNullOrEmpty(value) Then
                m_APROVCODE_TX = value
                NotifyPropertyChanged("APROVCODE_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_APROVCODE_TX) AndAlso Not value.Equals(m_APROVCODE_TX) Then
                m_APROVCODE_TX = value
                NotifyPropertyChanged("APROVCODE_TX")
            End If
        End Set
    End Property
    Public Property APPROVMSG_TX() As String
        Get
            Return m_APPROVMSG_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_APPROVMSG_TX) Then
                m_APPROVMSG_TX = value
                NotifyPropertyChanged("APPROVMSG_TX")
            ElseIf Not String.IsNullOrEmpty(m_APPROVMSG_TX) And String.IsNullOrEmpty(value) Then
                m_APPROVMSG_TX = value
                NotifyPropertyChanged("APPROVMSG_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_APPROVMSG_TX) AndAlso Not value.Equals(m_APPROVMSG_TX) Then
                m_APPROVMSG_TX = value
                NotifyPropertyChanged("APPROVMSG_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same string change rules. Because assigning "" over Nothing is ignored, a blank
    ''' identifier from a DTO leaves this Nothing.
    ''' </summary>
    Public Property TransactionUID() As String
        Get
            Return m_TransactionUID
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TransactionUID) Then
                m_TransactionUID = value
                NotifyPropertyChanged("TransactionUID")
            ElseIf Not String.IsNullOrEmpty(m_TransactionUID) And String.IsNullOrEmpty(value) Then
                m_TransactionUID = value
                NotifyPropertyChanged("TransactionUID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TransactionUID) AndAlso Not value.Equals(m_TransactionUID) Then
                m_TransactionUID = value
                NotifyPropertyChanged("TransactionUID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Unlike every other property here, the setter has no equality test.
    ''' </summary>
    Public Property Sig_BT() As Byte()
        Get
            Return m_Sig_BT
        End Get
        Set(value() As Byte)
            ' Assigns and notifies on every call, even when the same array, or Nothing over
            ' Nothing, is set. Loading or cloning therefore always raises a Sig_BT notification.
            m_Sig_BT = value
            NotifyPropertyChanged("Sig_BT")
        End Set
    End Property
    ''' <summary>
    ''' Follows the Pymt_ID pattern for a Nullable amount, with numeric equality deciding whether a
    ''' change is raised.
    ''' </summary>
    Public Property Amnt_On_GC() As Nullable(Of Decimal)
        Get
            If Not m_Amnt_On_GC.HasValue Then
                Return Nothing
            Else
                Return m_Amnt_On_GC
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Amnt_On_GC.HasValue Then
                m_Amnt_On_GC = value
                NotifyPropertyChanged("Amnt_On_GC")
            ElseIf Not value.HasValue And m_Amnt_On_GC.HasValue Then
                m_Amnt_On_GC = value
                NotifyPropertyChanged("Amnt_On_GC")
            ElseIf value.HasValue AndAlso m_Amnt_On_GC.HasValue AndAlso Not value.Equals(m_Amnt_On_GC) Then
                m_Amnt_On_GC = value
                NotifyPropertyChanged("Amnt_On_GC")
            End If
        End Set
    End Property
    Public Property Cust_Name() As String
        Get
            Return m_Cust_Name
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cust_Name) Then
                m_Cust_Name = value
                NotifyPropertyChanged("Cust_Name")
            ElseIf Not String.IsNullOrEmpty(m_Cust_Name) And String.IsNullOrEmpty(value) Then
                m_Cust_Name = value
                NotifyPropertyChanged("Cust_Name")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cust_Name) AndAlso Not value.Equals(m_Cust_Name) Then
                m_Cust_Name = value
                NotifyPropertyChanged("Cust_Name")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable DateTime with the same three-branch change test. Re-assigning an identical
    ''' timestamp during a DTO load raises nothing.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value.HasValue And m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' An ordinary string with the same null-or-empty rules. No check limits which characters may
    ''' be stored.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This and the following data strings all use the same null-or-empty and ordinal comparison
    ''' rules, so each can only move from Nothing to "" or back by going through a non-empty value.
    ''' </summary>
    Public Property AcqRefData() As String
        Get
            Return m_AcqRefData
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_AcqRefData) Then
                m_AcqRefData = value
                NotifyPropertyChanged("AcqRefData")
            ElseIf Not String.IsNullOrEmpty(m_AcqRefData) And String.IsNullOrEmpty(value) Then
                m_AcqRefData = value
                NotifyPropertyChanged("AcqRefData")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_AcqRefData) AndAlso Not value.Equals(m_AcqRefData) Then
                m_AcqRefData = value
                NotifyPropertyChanged("AcqRefData")
            End If
        End Set
    End Property
    Public Property ProcessData() As String
        Get
            Return m_ProcessData
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ProcessData) Then
                m_ProcessData = value
                NotifyPropertyChanged("ProcessData")
            ElseIf Not String.IsNullOrEmpty(m_ProcessData) And String.IsNullOrEmpty(value) Then
                m_ProcessData = value
                NotifyPropertyChanged("ProcessData")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ProcessData) AndAlso Not value.Equals(m_ProcessData) Then
                m_ProcessData = value
                NotifyPropertyChanged("ProcessData")
            End If
        End Set
    End Property
    Public Property TVR_Data() As String
        Get
            Return m_TVR_Data
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TVR_Data) Then
                m_TVR_Data = value
                NotifyPropertyChanged("TVR_Data")
            ElseIf Not String.IsNullOrEmpty(m_TVR_Data) And String.IsNullOrEmpty(value) Then
                m_TVR_Data = value
                NotifyPropertyChanged("TVR_Data")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TVR_Data) AndAlso Not value.Equals(m_TVR_Data) Then
                m_TVR_Data = value
                NotifyPropertyChanged("TVR_Data")
            End If
        End Set
    End Property
    Public Property AID_Data() As String
        Get
            Return m_AID_Data
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_AID_Data) Then
                m_AID_Data = value
                NotifyPropertyChanged("AID_Data")
            ElseIf Not String.IsNullOrEmpty(m_AID_Data) And String.IsNullOrEmpty(value) Then
                m_AID_Data = value
                NotifyPropertyChanged("AID_Data")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_AID_Data) AndAlso Not value.Equals(m_AID_Data) Then
                m_AID_Data = value
                NotifyPropertyChanged("AID_Data")
            End If
        End Set
    End Property
    Public Property IAD_Data() As String
        Get
            Return m_IAD_Data
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_IAD_Data) Then
                m_IAD_Data = value
                NotifyPropertyChanged("IAD_Data")
            ElseIf Not String.IsNullOrEmpty(m_IAD_Data) And String.IsNullOrEmpty(value) Then
                m_IAD_Data = value
                NotifyPropertyChanged("IAD_Data")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_IAD_Data) AndAlso Not value.Equals(m_IAD_Data) Then
                m_IAD_Data = value
                NotifyPropertyChanged("IAD_Data")
            End If
        End Set
    End Property
    Public Property TSI_Data() As String
        Get
            Return m_TSI_Data
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TSI_Data) Then
                m_TSI_Data = value
                NotifyPropertyChanged("TSI_Data")
            ElseIf Not String.IsNullOrEmpty(m_TSI_Data) And String.IsNullOrEmpty(value) Then
                m_TSI_Data = value
                NotifyPropertyChanged("TSI_Data")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TSI_Data) AndAlso Not value.Equals(m_TSI_Data) Then
                m_TSI_Data = value
                NotifyPropertyChanged("TSI_Data")
            End If
        End Set
    End Property
    Public Property ARC_Data() As String
        Get
            Return m_ARC_Data
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ARC_Data) Then
                m_ARC_Data = value
                NotifyPropertyChanged("ARC_Data")
            ElseIf Not String.IsNullOrEmpty(m_ARC_Data) And String.IsNullOrEmpty(value) Then
                m_ARC_Data = value
                NotifyPropertyChanged("ARC_Data")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ARC_Data) AndAlso Not value.Equals(m_ARC_Data) Then
                m_ARC_Data = value
                NotifyPropertyChanged("ARC_Data")
            End If
        End Set
    End Property
    Public Property CVM_Data() As String
        Get
            Return m_CVM_Data
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CVM_Data) Then
                m_CVM_Data = value
                NotifyPropertyChanged("CVM_Data")
            ElseIf Not String.IsNullOrEmpty(m_CVM_Data) And String.IsNullOrEmpty(value) Then
                m_CVM_Data = value
                NotifyPropertyChanged("CVM_Data")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CVM_Data) AndAlso Not value.Equals(m_CVM_Data) Then
                m_CVM_Data = value
                NotifyPropertyChanged("CVM_Data")
            End If
        End Set
    End Property
    Public Property Entry_Method() As String
        Get
            Return m_Entry_Method
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Entry_Method) Then
                m_Entry_Method = value
                NotifyPropertyChanged("Entry_Method")
            ElseIf Not String.IsNullOrEmpty(m_Entry_Method) And String.IsNullOrEmpty(value) Then
                m_Entry_Method = value
                NotifyPropertyChanged("Entry_Method")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Entry_Method) AndAlso Not value.Equals(m_Entry_Method) Then
                m_Entry_Method = value
                NotifyPropertyChanged("Entry_Method")
            End If
        End Set
    End Property
    Public Property TC_Data() As String
        Get
            Return m_TC_Data
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TC_Data) Then
                m_TC_Data = value
                NotifyPropertyChanged("TC_Data")
            ElseIf Not String.IsNullOrEmpty(m_TC_Data) And String.IsNullOrEmpty(value) Then
                m_TC_Data = value
                NotifyPropertyChanged("TC_Data")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TC_Data) AndAlso Not value.Equals(m_TC_Data) Then
                m_TC_Data = value
                NotifyPropertyChanged("TC_Data")
            End If
        End Set
    End Property
    Public Property EMVApplicationPreferredName() As String
        Get
            Return m_EMVApplicationPreferredName
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_EMVApplicationPreferredName) Then
                m_EMVApplicationPreferredName = value
                NotifyPropertyChanged("EMVApplicationPreferredName")
            ElseIf Not String.IsNullOrEmpty(m_EMVApplicationPreferredName) And String.IsNullOrEmpty(value) Then
                m_EMVApplicationPreferredName = value
                NotifyPropertyChanged("EMVApplicationPreferredName")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_EMVApplicationPreferredName) AndAlso Not value.Equals(m_EMVApplicationPreferredName) Then
                m_EMVApplicationPreferredName = value
                NotifyPropertyChanged("EMVApplicationPreferredName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Fallback label for PymtNameUsingSetting when the payment-type code is neither of the two
    ''' settings-driven codes.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Pymt_ID pattern. An empty Nullable here is distinct from a sale number of zero.
    ''' </summary>
    Public Property POS_Sale_NR() As Nullable(Of Decimal)
        Get
            If Not m_POS_Sale_NR.HasValue Then
                Return Nothing
            Else
                Return m_POS_Sale_NR
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_POS_Sale_NR.HasValue Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Not value.HasValue And m_POS_Sale_NR.HasValue Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf value.HasValue AndAlso m_POS_Sale_NR.HasValue AndAlso Not value.Equals(m_POS_Sale_NR) Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
    End Property
    Public Property Finance_Charge_DT() As Nullable(Of DateTime)
        Get
            If Not m_Finance_Charge_DT.HasValue Then
                Return Nothing
            Else
                Return m_Finance_Charge_DT
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And Not m_Finance_Charge_DT.HasValue Then
                m_Finance_Charge_DT = value
                NotifyPropertyChanged("Finance_Charge_DT")
            ElseIf Not value.HasValue And m_Finance_Charge_DT.HasValue Then
                m_Finance_Charge_DT = value
                NotifyPropertyChanged("Finance_Charge_DT")
            ElseIf value.HasValue AndAlso m_Finance_Charge_DT.HasValue AndAlso Not value.Equals(m_Finance_Charge_DT) Then
                m_Finance_Charge_DT = value
                NotifyPropertyChanged("Finance_Charge_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last tracked column. It has its own Old and Org fields and appears in every copy list, so
    ''' keeping the lists in this same order makes omissions easier to spot.
    ''' </summary>
    Public Property PymtDtlsAmnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_PymtDtlsAmnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_PymtDtlsAmnt_NR
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_PymtDtlsAmnt_NR.HasValue Then
                m_PymtDtlsAmnt_NR = value
                NotifyPropertyChanged("PymtDtlsAmnt_NR")
            ElseIf Not value.HasValue And m_PymtDtlsAmnt_NR.HasValue Then
                m_PymtDtlsAmnt_NR = value
                NotifyPropertyChanged("PymtDtlsAmnt_NR")
            ElseIf value.HasValue AndAlso m_PymtDtlsAmnt_NR.HasValue AndAlso Not value.Equals(m_PymtDtlsAmnt_NR) Then
                m_PymtDtlsAmnt_NR = value
                NotifyPropertyChanged("PymtDtlsAmnt_NR")
            End If
        End Set
    End Property

    ' To support undo, maintain copies of the original values of each property in the object. 
    Private m_OldPymt_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Written only by BeginEdit, on the first call of an edit session, and read only by
    ''' CancelEdit. Outside an edit they may hold values from an earlier session and are not
    ''' meaningful on their own.
    ''' </summary>
    Private m_OldSale_ID As Nullable(Of Decimal)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldPay_DT As Nullable(Of DateTime)
    Private m_OldRef_Sale_Pay_CD As String
    Private m_OldRef_Card_CO_CD As String
    Private m_OldReg_Num_NR As Nullable(Of Decimal)
    Private m_OldCheck_TX As String
    Private m_OldDoc_Num_TX As String
    Private m_OldRef_TX As String
    Private m_OldAPROVCODE_TX As String
    Private m_OldAPPROVMSG_TX As String
    Private m_OldTransactionUID As String
    Private m_OldSig_BT() As Byte
    Private m_OldAmnt_On_GC As Nullable(Of Decimal)
    Private m_OldCust_Name As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldAcqRefData As String
    Private m_OldProcessData As String
    Private m_OldTVR_Data As String
    Private m_OldAID_Data As String
    Private m_OldIAD_Data As String
    Private m_OldTSI_Data As String
    Private m_OldARC_Data As String
    Private m_OldCVM_Data As String
    Private m_OldEntry_Method As String
    Private m_OldTC_Data As String
    Private m_OldEMVApplicationPreferredName As String
    Private m_OldName_TX As String
    Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
    Private m_OldFinance_Charge_DT As Nullable(Of DateTime)
    Private m_OldPymtDtlsAmnt_NR As Nullable(Of Decimal)

    ' Maintain copies of the original values of each property in the object.  
    Private m_OrgPymt_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Written only by AcceptChanges and read only through the Original* properties. Until the
    ''' first AcceptChanges they keep their default of Nothing, which is also what a payment built
    ''' with the all-fields constructor reports.
    ''' </summary>
    Private m_OrgSale_ID As Nullable(Of Decimal)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgPay_DT As Nullable(Of DateTime)
    Private m_OrgRef_Sale_Pay_CD As String
    Private m_OrgRef_Card_CO_CD As String
    Private m_OrgReg_Num_NR As Nullable(Of Decimal)
    Private m_OrgCheck_TX As String
    Private m_OrgDoc_Num_TX As String
    Private m_OrgRef_TX As String
    Private m_OrgAPROVCODE_TX As String
    Private m_OrgAPPROVMSG_TX As String
    Private m_OrgTransactionUID As String
    Private m_OrgSig_BT() As Byte
    Private m_OrgAmnt_On_GC As Nullable(Of Decimal)
    Private m_OrgCust_Name As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgAcqRefData As String
    Private m_OrgProcessData As String
    Private m_OrgTVR_Data As String
    Private m_OrgAID_Data As String
    Private m_OrgIAD_Data As String
    Private m_OrgTSI_Data As String
    Private m_OrgARC_Data As String
    Private m_OrgCVM_Data As String
    Private m_OrgEntry_Method As String
    Private m_OrgTC_Data As String
    Private m_OrgEMVApplicationPreferredName As String
    Private m_OrgName_TX As String
    Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
    Private m_OrgFinance_Charge_DT As Nullable(Of DateTime)
    Private m_OrgPymtDtlsAmnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The Original* properties are read-only views of the Org baseline. They let callers compare
    ''' current and last-accepted values, for example to tell which columns changed since the last
    ''' load or save.
    ''' </summary>
    Public ReadOnly Property OriginalPymt_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPymt_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPay_DT() As Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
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
    ''' Returns the same array instance stored at the last AcceptChanges, so its bytes may have
    ''' changed if the current array was edited in place.
    ''' </summary>
    Public ReadOnly Property OriginalSig_BT() As Byte()
        Get
            Return m_OrgSig_BT
        End Get
    End Property
    Public ReadOnly Property OriginalAmnt_On_GC() As Nullable(Of Decimal)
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
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalTVR_Data() As String
        Get
            Return m_OrgTVR_Data
        End Get
    End Property
    Public ReadOnly Property OriginalAID_Data() As String
        Get
            Return m_OrgAID_Data
        End Get
    End Property
    Public ReadOnly Property OriginalIAD_Data() As String
        Get
            Return m_OrgIAD_Data
        End Get
    End Property
    Public ReadOnly Property OriginalTSI_Data() As String
        Get
            Return m_OrgTSI_Data
        End Get
    End Property
    Public ReadOnly Property OriginalARC_Data() As String
        Get
            Return m_OrgARC_Data
        End Get
    End Property
    Public ReadOnly Property OriginalCVM_Data() As String
        Get
            Return m_OrgCVM_Data
        End Get
    End Property
    Public ReadOnly Property OriginalEntry_Method() As String
        Get
            Return m_OrgEntry_Method
        End Get
    End Property
    Public ReadOnly Property OriginalTC_Data() As String
        Get
            Return m_OrgTC_Data
        End Get
    End Property
    Public ReadOnly Property OriginalEMVApplicationPreferredName() As String
        Get
            Return m_OrgEMVApplicationPreferredName
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property
    Public ReadOnly Property OriginalFinance_Charge_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgFinance_Charge_DT
        End Get
    End Property
    Public ReadOnly Property OriginalPymtDtlsAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgPymtDtlsAmnt_NR
        End Get
    End Property
    ''' <summary>
    ''' Exposes Pymt_ID as the generic key the base class works with. It is an empty Nullable until
    ''' a key has been assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId
        Get
            Return Me.Pymt_ID
        End Get

    End Property 

    ''' <summary>
    ''' Convenience overload that treats loaded values as the accepted baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoPymt)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Fills the object from a dtoPymt, optionally accepts the result as the baseline, then lets
    ''' child objects load from their DTOs. A Nothing dto throws NullReferenceException at the first
    ''' member access.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoPymt, Accept As Boolean)
        Dim m_EndDataLoadCalled As Boolean = False
        ' Opens the load bracket that EndDataLoad closes. Every property assignment below runs
        ' between the two calls.
        StartDataLoad()
        ' Keeps the incoming DTO as the current one until GetDto builds a new one.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' Deletion state is copied from the DTO before any values, so the flag is already in place
        ' while the properties load.
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the property setters, not the fields, so the change rules apply. A DTO
        ' value of Nothing clears a filled field, but a DTO string of "" over a Nothing field
        ' leaves it Nothing. A load therefore cannot be used to turn Nothing into "".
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
        ' Assigns the DTO's array reference, so the object and the DTO share the signature bytes.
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
        Me.TVR_Data = dto.TVR_Data
        Me.AID_Data = dto.AID_Data
        Me.IAD_Data = dto.IAD_Data
        Me.TSI_Data = dto.TSI_Data
        Me.ARC_Data = dto.ARC_Data
        Me.CVM_Data = dto.CVM_Data
        Me.Entry_Method = dto.Entry_Method
        Me.TC_Data = dto.TC_Data
        Me.EMVApplicationPreferredName = dto.EMVApplicationPreferredName
        Me.Name_TX = dto.Name_TX
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Finance_Charge_DT = dto.Finance_Charge_DT
        Me.PymtDtlsAmnt_NR = dto.PymtDtlsAmnt_NR
        ' Closed before AcceptChanges, so the baseline is taken once the load bracket has
        ' finished.
        EndDataLoad()
        m_EndDataLoadCalled = True
        ' With Accept False, the Org fields keep their earlier values. The Original* properties
        ' then still report the pre-load state while the properties hold the DTO's values.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after accepting, so child loading happens against an object whose own baseline is
        ' already settled.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a fresh dtoPymt carrying this object's identity, state flags and all column values,
    ''' then lets child objects add their DTOs.
    ''' </summary>
    Public Function GetDto() As dtoPymt
        ' Creates a new DTO on each call instead of reusing the loaded one. Two GetDto calls
        ' return two different instances, and m_Dto ends up pointing at the newer one.
        m_Dto = New dtoPymt()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' Inserted takes precedence. An inserted payment is marked IsInserted and its HasChanges
        ' flag is left at the DTO's default. Only a non-inserted payment with changes gets
        ' HasChanges True, and an unchanged existing payment carries neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        ' Values are read through the property getters. Nullable properties pass through as empty
        ' Nullables rather than zero or a minimum date.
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
        ' Copies the array reference, so the DTO and this object share the same signature bytes.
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
        m_Dto.TVR_Data = Me.TVR_Data
        m_Dto.AID_Data = Me.AID_Data
        m_Dto.IAD_Data = Me.IAD_Data
        m_Dto.TSI_Data = Me.TSI_Data
        m_Dto.ARC_Data = Me.ARC_Data
        m_Dto.CVM_Data = Me.CVM_Data
        m_Dto.Entry_Method = Me.Entry_Method
        m_Dto.TC_Data = Me.TC_Data
        m_Dto.EMVApplicationPreferredName = Me.EMVApplicationPreferredName
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Finance_Charge_DT = Me.Finance_Charge_DT
        m_Dto.PymtDtlsAmnt_NR = Me.PymtDtlsAmnt_NR

        ' Called only after every field of m_Dto has been filled, so the child step sees a
        ' complete parent DTO in that field.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Returns a detached copy of the current column values under a new identity. The copy has no
    ''' parent list, no edit snapshot and no accepted baseline.
    ''' </summary>
    Public Function GetClone() As Pymt
        ' The parameterless constructor runs LoadNew, so the clone starts in whatever state a
        ' brand-new payment has before any values are copied in.
        Dim l_Pymt As New Pymt
        ' A fresh Guid keeps the clone's DTO identity separate from the source, even though the
        ' column values, including the key, are the same.
        l_Pymt.DtoGUID = Guid.NewGuid
        ' Values go through the setters, so each copied column that differs from the new object's
        ' initial value raises a change notification on the clone. The clone keeps the same
        ' Pymt_ID, so PkId reports the source's key.
        l_Pymt.Pymt_ID = Me.Pymt_ID
        l_Pymt.Sale_ID = Me.Sale_ID
        l_Pymt.Cust_ID = Me.Cust_ID
        l_Pymt.Store_ID = Me.Store_ID
        l_Pymt.Amnt_NR = Me.Amnt_NR
        l_Pymt.Pay_DT = Me.Pay_DT
        l_Pymt.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
        l_Pymt.Ref_Card_CO_CD = Me.Ref_Card_CO_CD
        l_Pymt.Reg_Num_NR = Me.Reg_Num_NR
        l_Pymt.Check_TX = Me.Check_TX
        l_Pymt.Doc_Num_TX = Me.Doc_Num_TX
        l_Pymt.Ref_TX = Me.Ref_TX
        l_Pymt.APROVCODE_TX = Me.APROVCODE_TX
        l_Pymt.APPROVMSG_TX = Me.APPROVMSG_TX
        l_Pymt.TransactionUID = Me.TransactionUID
        ' Shares the source's Byte array, so editing the clone's signature bytes in place also
        ' changes the source.
        l_Pymt.Sig_BT = Me.Sig_BT
        l_Pymt.Amnt_On_GC = Me.Amnt_On_GC
        l_Pymt.Cust_Name = Me.Cust_Name
        l_Pymt.Creat_BY = Me.Creat_BY
        l_Pymt.Creat_DT = Me.Creat_DT
        l_Pymt.Mod_BY = Me.Mod_BY
        l_Pymt.Mod_DT = Me.Mod_DT
        l_Pymt.Activ_YN = Me.Activ_YN
        l_Pymt.AcqRefData = Me.AcqRefData
        l_Pymt.ProcessData = Me.ProcessData
        l_Pymt.TVR_Data = Me.TVR_Data
        l_Pymt.AID_Data = Me.AID_Data
        l_Pymt.IAD_Data = Me.IAD_Data
        l_Pymt.TSI_Data = Me.TSI_Data
        l_Pymt.ARC_Data = Me.ARC_Data
        l_Pymt.CVM_Data = Me.CVM_Data
        l_Pymt.Entry_Method = Me.Entry_Method
        l_Pymt.TC_Data = Me.TC_Data
        l_Pymt.EMVApplicationPreferredName = Me.EMVApplicationPreferredName
        l_Pymt.Name_TX = Me.Name_TX
        l_Pymt.POS_Sale_NR = Me.POS_Sale_NR
        l_Pymt.Finance_Charge_DT = Me.Finance_Charge_DT
        l_Pymt.PymtDtlsAmnt_NR = Me.PymtDtlsAmnt_NR

        ' IsDeleted, ParentList, the Old snapshot and the Org baseline are not copied. The clone's
        ' Original* properties stay Nothing until AcceptChanges is called on it.
        Return l_Pymt
    End Function

End Class
