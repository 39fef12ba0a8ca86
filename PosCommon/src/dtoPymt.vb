''' <summary>
''' Holds one payment record as a serializable set of independent properties. These include the IDs
''' that link it to a sale, customer and store; its amounts, codes and texts; a run of card-reader
''' result strings; a signature byte array; audit columns; and the same GUID and change flags as the
''' other data classes here. Every accessor only reads or writes its backing field, so setting one
''' property never touches another and no value is computed, trimmed or checked. Nullable numbers
''' and dates read as Nothing until assigned, strings read as Nothing, and Booleans read as False.
''' </summary>
<Serializable()>
Public Class dtoPymt

    Private m_Pymt_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing until assigned; the class never produces an ID itself, so a new payment keeps
    ''' Nothing here until the caller sets one.
    ''' </summary>
    Public Property Pymt_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Pymt_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Pymt_ID = value
        End Set
    End Property

    Private m_Sale_ID As System.Nullable(Of Decimal)
    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    Private m_Cust_ID As System.Nullable(Of Decimal)
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Private m_Store_ID As System.Nullable(Of Decimal)
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Private m_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Kept separate from Amnt_On_GC and PymtDtlsAmnt_NR, with no rule between them. In VB, Amnt_NR
    ''' - Amnt_On_GC is Nothing when Amnt_On_GC is Nothing. Writing If(Amnt_On_GC, 0D) counts a
    ''' missing value as zero, so 50 and Nothing give 50.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    Private m_Pay_DT As System.Nullable(Of System.DateTime)
    ''' <summary>
    ''' A Nothing date fails both before and after tests, because a lifted comparison with Nothing
    ''' yields Nothing, which an If treats as False.
    ''' </summary>
    Public Property Pay_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Pay_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Pay_DT = value
        End Set
    End Property

    Private m_Ref_Sale_Pay_CD As String
    ''' <summary>
    ''' Same property name as dtoRefAccountingPayCodes.Ref_Sale_Pay_CD. Nothing here checks that a
    ''' matching record exists, and any string, including Nothing, is accepted.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Pay_CD = value
        End Set
    End Property

    Private m_Ref_Card_CO_CD As String
    ''' <summary>
    ''' Unchecked text; the class does not compare it with any dtoRefCardCo record.
    ''' </summary>
    Public Property Ref_Card_CO_CD() As String
        Get
            Return m_Ref_Card_CO_CD
        End Get
        Set(value As String)
            m_Ref_Card_CO_CD = value
        End Set
    End Property

    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    Private m_Check_TX As String
    Public Property Check_TX() As String
        Get
            Return m_Check_TX
        End Get
        Set(value As String)
            m_Check_TX = value
        End Set
    End Property

    Private m_Doc_Num_TX As String
    Public Property Doc_Num_TX() As String
        Get
            Return m_Doc_Num_TX
        End Get
        Set(value As String)
            m_Doc_Num_TX = value
        End Set
    End Property

    Private m_Ref_TX As String
    Public Property Ref_TX() As String
        Get
            Return m_Ref_TX
        End Get
        Set(value As String)
            m_Ref_TX = value
        End Set
    End Property

    Private m_APROVCODE_TX As String
    Public Property APROVCODE_TX() As String
        Get
            Return m_APROVCODE_TX
        End Get
        Set(value As String)
            m_APROVCODE_TX = value
        End Set
    End Property

    Private m_APPROVMSG_TX As String
    Public Property APPROVMSG_TX() As String
        Get
            Return m_APPROVMSG_TX
        End Get
        Set(value As String)
            m_APPROVMSG_TX = value
        End Set
    End Property

    Private m_TransactionUID As String
    ''' <summary>
    ''' Held as a String, not a Guid, so assigning it does no parsing or format check.
    ''' </summary>
    Public Property TransactionUID() As String
        Get
            Return m_TransactionUID
        End Get
        Set(value As String)
            m_TransactionUID = value
        End Set
    End Property

    Private m_Sig_BT() As Byte
    ''' <summary>
    ''' Arrays are reference types, so the getter returns the stored array itself and the setter
    ''' keeps the caller's array. Changing an element through either reference changes this
    ''' payment's data too. The value is Nothing by default, not an empty array.
    ''' </summary>
    Public Property Sig_BT() As Byte()
        Get
            Return m_Sig_BT
        End Get
        Set(value As Byte())
            m_Sig_BT = value
        End Set
    End Property

    Private m_Amnt_On_GC As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing and zero behave differently here. Any lifted arithmetic with Nothing gives Nothing,
    ''' while 0D leaves a sum unchanged.
    ''' </summary>
    Public Property Amnt_On_GC() As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_On_GC
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Amnt_On_GC = value
        End Set
    End Property

    Private m_Cust_Name As String
    ''' <summary>
    ''' Separate from Name_TX below; setting one leaves the other unchanged.
    ''' </summary>
    Public Property Cust_Name() As String
        Get
            Return m_Cust_Name
        End Get
        Set(value As String)
            m_Cust_Name = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Activ_YN As String
    ''' <summary>
    ''' A String, not a Boolean. The class accepts any text, so callers must compare it using the
    ''' exact spelling and case of the value that was stored.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_AcqRefData As String
    ''' <summary>
    ''' Like the card-reader strings that follow, stored exactly as assigned, with no length, format
    ''' or content checks.
    ''' </summary>
    Public Property AcqRefData() As String
        Get
            Return m_AcqRefData
        End Get
        Set(value As String)
            m_AcqRefData = value
        End Set
    End Property

    Private m_ProcessData As String
    Public Property ProcessData() As String
        Get
            Return m_ProcessData
        End Get
        Set(value As String)
            m_ProcessData = value
        End Set
    End Property

    Private m_TVR_Data As String
    Public Property TVR_Data() As String
        Get
            Return m_TVR_Data
        End Get
        Set(value As String)
            m_TVR_Data = value
        End Set
    End Property

    Private m_AID_Data As String
    Public Property AID_Data() As String
        Get
            Return m_AID_Data
        End Get
        Set(value As String)
            m_AID_Data = value
        End Set
    End Property

    Private m_IAD_Data As String
    Public Property IAD_Data() As String
        Get
            Return m_IAD_Data
        End Get
        Set(value As String)
            m_IAD_Data = value
        End Set
    End Property

    Private m_TSI_Data As String
    Public Property TSI_Data() As String
        Get
            Return m_TSI_Data
        End Get
        Set(value As String)
            m_TSI_Data = value
        End Set
    End Property

    Private m_ARC_Data As String
    Public Property ARC_Data() As String
        Get
            Return m_ARC_Data
        End Get
        Set(value As String)
            m_ARC_Data = value
        End Set
    End Property

    Private m_CVM_Data As String
    Public Property CVM_Data() As String
        Get
            Return m_CVM_Data
        End Get
        Set(value As String)
            m_CVM_Data = value
        End Set
    End Property

    Private m_Entry_Method As String
    Public Property Entry_Method() As String
        Get
            Return m_Entry_Method
        End Get
        Set(value As String)
            m_Entry_Method = value
        End Set
    End Property

    Private m_TC_Data As String
    Public Property TC_Data() As String
        Get
            Return m_TC_Data
        End Get
        Set(value As String)
            m_TC_Data = value
        End Set
    End Property

    Private m_EMVApplicationPreferredName As String
    Public Property EMVApplicationPreferredName() As String
        Get
            Return m_EMVApplicationPreferredName
        End Get
        Set(value As String)
            m_EMVApplicationPreferredName = value
        End Set
    End Property

    Private m_Name_TX As String
    ''' <summary>
    ''' Holds text independently of Cust_Name, and no accessor copies between the two.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Private m_POS_Sale_NR As System.Nullable(Of Decimal)
    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_POS_Sale_NR = value
        End Set
    End Property

    Private m_Finance_Charge_DT As System.Nullable(Of System.DateTime)
    ''' <summary>
    ''' Nothing means no date was assigned. Any comparison against it yields Nothing, so date-range
    ''' filters skip such payments unless they test HasValue.
    ''' </summary>
    Public Property Finance_Charge_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Finance_Charge_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Finance_Charge_DT = value
        End Set
    End Property

    Private m_PymtDtlsAmnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Not computed from Amnt_NR or any other amount; it holds only what the caller stores.
    ''' </summary>
    Public Property PymtDtlsAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_PymtDtlsAmnt_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_PymtDtlsAmnt_NR = value
        End Set
    End Property

    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Set only by callers; no setter here copies Mod_DT into it. After a Mod_DT change the two
    ''' differ until the caller updates this one, and an equality test between them yields Nothing,
    ''' treated as False, when either is Nothing.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Never generated by the class; it keeps Guid's default until assigned.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' No setter raises this flag, so changing Amnt_NR or any other property leaves it False unless
    ''' the caller also sets it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Independent of IsInserted and HasChanges; no setter checks the others, so contradictory
    ''' combinations are stored as given.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


End Class
