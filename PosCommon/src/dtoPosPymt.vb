''' <summary>
''' Holds one payment record as a serializable set of properties, each a plain getter and setter
''' over its own private field, with no validation, calculation or side effects. The flags and
''' DtoGUID at the top and Originalchange_dt at the bottom carry state for whatever code saves the
''' record, and the other fields hold payment values. A payment belongs to a sale only through the
''' Sale_ID and pos_sale_nr values a caller assigns. A dtoPosSale holds payments in its PosPymts
''' array. Numeric and date fields are nullable, so an unset value stays distinct from zero.
''' </summary>
<Serializable()> _
Public Class dtoPosPymt
#Region " Dto Boilerplate code"
    ''' <summary>
    ''' Each new instance gets a fresh Guid from this initializer, so two objects built for the same
    ''' payment still differ by this key. The class is Serializable, so the stored value travels
    ''' with the object and is restored on the way back rather than regenerated.
    ''' </summary>
    Private m_DtoGUID As Guid = Guid.NewGuid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' None of these three flags changes unless a caller assigns it. No setter in this class raises
    ''' them.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning any other property leaves this flag as it was. Code that edits a payment must set
    ''' it itself, or the edit looks unmodified to anything that checks the flag.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this removes nothing. The payment stays in its sale's PosPymts array with all its
    ''' values, so code that walks the array sees it unless it checks this flag.
    ''' </summary>
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The getter returns the same array the setter received, not a copy. Changing its bytes
    ''' through either reference changes what this object holds. The field is Nothing until
    ''' assigned.
    ''' </summary>
    Private m_Signature As Byte()
    Public Property SIG_BT As Byte()
        Get
            Return m_Signature
        End Get
        Set(value As Byte())
            m_Signature = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable, so a missing amount (HasValue False) is kept apart from zero. Reading .Value while
    ''' it is unset throws InvalidOperationException, so check HasValue or use GetValueOrDefault.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Amnt_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as free text. Nothing here limits it to particular flag values, and an unset flag is
    ''' Nothing.
    ''' </summary>
    Private m_errcrct_ny As String
    Public Property errcrct_ny() As String
        Get
            Return m_errcrct_ny
        End Get

        Set(ByVal Value As String)
            m_errcrct_ny = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here checks that this matches the POS_Sale_NR of the owning dtoPosSale. Whoever adds
    ''' the payment to a sale has to copy the value across.
    ''' </summary>
    Private m_pos_sale_nr As Nullable(Of Decimal)
    Public Property pos_sale_nr() As Nullable(Of Decimal)
        Get
            Return m_pos_sale_nr
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_pos_sale_nr = Value
        End Set
    End Property

    ''' <summary>
    ''' The approval code and the message below are stored exactly as assigned. Nothing and an empty
    ''' string remain different values.
    ''' </summary>
    Private m_APROVCODE_TX As String
    Public Property APROVCODE_TX() As String
        Get
            Return m_APROVCODE_TX
        End Get

        Set(ByVal Value As String)
            m_APROVCODE_TX = Value
        End Set
    End Property

    Private m_APROVMSG_TX As String
    Public Property APROVMSG_TX() As String
        Get
            Return m_APROVMSG_TX
        End Get

        Set(ByVal Value As String)
            m_APROVMSG_TX = Value
        End Set
    End Property

    Private m_Check_TX As String
    Public Property Check_TX() As String
        Get
            Return m_Check_TX
        End Get

        Set(ByVal Value As String)
            m_Check_TX = Value
        End Set
    End Property

    Private m_Cust_ID As Nullable(Of Decimal)
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Cust_ID = Value
        End Set
    End Property

    Private m_Store_ID As Nullable(Of Decimal)
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Store_ID = Value
        End Set
    End Property

    Private m_Doc_Num_TX As String
    Public Property Doc_Num_TX() As String
        Get
            Return m_Doc_Num_TX
        End Get

        Set(ByVal Value As String)
            m_Doc_Num_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' A nullable Date, so an undated payment holds Nothing rather than the Date type's minimum
    ''' value.
    ''' </summary>
    Private m_Pay_DT As Nullable(Of Date)
    Public Property Pay_DT() As Nullable(Of Date)
        Get
            Return m_Pay_DT
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_Pay_DT = Value
        End Set
    End Property

    ''' <summary>
    ''' This key is Nothing until a caller assigns it, while DtoGUID exists from construction. Until
    ''' then, new payments can be told apart only by DtoGUID.
    ''' </summary>
    Private m_Pymt_ID As Nullable(Of Decimal)
    Public Property Pymt_ID() As Nullable(Of Decimal)
        Get
            Return m_Pymt_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Pymt_ID = Value
        End Set
    End Property

    Private m_Ref_Card_CO_CD As String
    Public Property Ref_Card_CO_CD() As String
        Get
            Return m_Ref_Card_CO_CD
        End Get

        Set(ByVal Value As String)
            m_Ref_Card_CO_CD = Value
        End Set
    End Property

    Private m_Ref_Sale_Pay_CD As String
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get

        Set(ByVal Value As String)
            m_Ref_Sale_Pay_CD = Value
        End Set
    End Property

    Private m_Ref_TX As String
    Public Property Ref_TX() As String
        Get
            Return m_Ref_TX
        End Get

        Set(ByVal Value As String)
            m_Ref_TX = Value
        End Set
    End Property

    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Reg_Num_NR = Value
        End Set
    End Property

    Private m_TransactionUID As String
    Public Property TransactionUID() As String
        Get
            Return m_TransactionUID
        End Get

        Set(ByVal Value As String)
            m_TransactionUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Amnt_NR. No code here derives one from the other or checks that they
    ''' agree.
    ''' </summary>
    Private m_Amnt_On_GC As Nullable(Of Decimal)
    Public Property Amnt_On_GC() As Nullable(Of Decimal)
        Get
            Return m_Amnt_On_GC
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Amnt_On_GC = Value
        End Set
    End Property

    Private m_Cust_Name As String
    Public Property Cust_Name() As String
        Get
            Return m_Cust_Name
        End Get

        Set(ByVal Value As String)
            m_Cust_Name = Value
        End Set
    End Property

    ''' <summary>
    ''' Like pos_sale_nr, this link to the sale holds whatever the caller assigned. It is not
    ''' checked against the parent's Sale_ID.
    ''' </summary>
    Private m_Sale_ID As Nullable(Of Decimal)
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Sale_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Paired with Originalchange_dt in the region below. Setting this one does not update that
    ''' one.
    ''' </summary>
    Private m_change_dt As Nullable(Of Date)
    Public Property change_dt() As Nullable(Of Date)
        Get
            Return m_change_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_change_dt = Value
        End Set
    End Property



    ''' <summary>
    ''' This field and every string down to EMVApplicationPreferredName are opaque text kept as
    ''' received. None is parsed, trimmed or length-checked here.
    ''' </summary>
    Private m_ProcessData As String
    Public Property ProcessData() As String
        Get
            Return m_ProcessData
        End Get

        Set(ByVal Value As String)
            m_ProcessData = Value
        End Set
    End Property

    Private m_AcqRefData As String
    Public Property AcqRefData() As String
        Get
            Return m_AcqRefData
        End Get

        Set(ByVal Value As String)
            m_AcqRefData = Value
        End Set
    End Property

    Private m_TVR_Data As String
    Public Property TVR_Data() As String
        Get
            Return m_TVR_Data
        End Get

        Set(ByVal Value As String)
            m_TVR_Data = Value
        End Set
    End Property

    Private m_AID_Data As String
    Public Property AID_Data() As String
        Get
            Return m_AID_Data
        End Get

        Set(ByVal Value As String)
            m_AID_Data = Value
        End Set
    End Property

    Private m_IAD_Data As String
    Public Property IAD_Data() As String
        Get
            Return m_IAD_Data
        End Get

        Set(ByVal Value As String)
            m_IAD_Data = Value
        End Set
    End Property

    Private m_TSI_Data As String
    Public Property TSI_Data() As String
        Get
            Return m_TSI_Data
        End Get

        Set(ByVal Value As String)
            m_TSI_Data = Value
        End Set
    End Property

    Private m_ARC_Data As String
    Public Property ARC_Data() As String
        Get
            Return m_ARC_Data
        End Get

        Set(ByVal Value As String)
            m_ARC_Data = Value
        End Set
    End Property

    Private m_CVM_Data As String
    Public Property CVM_Data() As String
        Get
            Return m_CVM_Data
        End Get

        Set(ByVal Value As String)
            m_CVM_Data = Value
        End Set
    End Property

    Private m_Entry_Method As String
    Public Property Entry_Method() As String
        Get
            Return m_Entry_Method
        End Get

        Set(ByVal Value As String)
            m_Entry_Method = Value
        End Set
    End Property

    Private m_TC_Data As String
    Public Property TC_Data() As String
        Get
            Return m_TC_Data
        End Get

        Set(ByVal Value As String)
            m_TC_Data = Value
        End Set
    End Property

    Private m_EMVApplicationPreferredName As String
    Public Property EMVApplicationPreferredName() As String
        Get
            Return m_EMVApplicationPreferredName
        End Get

        Set(ByVal Value As String)
            m_EMVApplicationPreferredName = Value
        End Set
    End Property


#Region " Optimistic Concurrency DTO Code "
    ''' <summary>
    ''' This region follows the optimistic concurrency pattern, which keeps this value apart from
    ''' change_dt. Nothing here copies change_dt into it, so the code that loads the record must set
    ''' both for any later comparison to have a baseline.
    ''' </summary>
    Private m_Originalchange_dt As Nullable(Of Date)
    Public Property Originalchange_dt() As Nullable(Of Date)
        Get
            Return m_Originalchange_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_Originalchange_dt = Value
        End Set
    End Property
#End Region

End Class
