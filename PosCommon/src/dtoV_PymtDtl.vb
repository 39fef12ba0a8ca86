''' <summary>
''' Holds payment detail values as read-write properties, each backed by one private field. These
''' include IDs, sale numbers, invoice numbers and accounting link text for the house charge and
''' house payment sides. The class links none of these members, so an ID and its matching number
''' text, such as HouseChargeInvoiceID and HouseChargeInvoiceNo_TX, are stored separately and can
''' disagree. Numeric IDs, sale numbers and the amount are Decimal?, so Nothing marks an unset
''' value. Both Accounting_Link_ID members are String.
''' </summary>
<Serializable()> _
Public Class dtoV_PymtDtl


#Region " Private Fields "

    ''' <summary>
    ''' As in the other classes of this set, these flags are plain state that callers set; no member
    ''' of this class reads or writes them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Private m_Pymt_Dtl_ID As Decimal?
    ''' <summary>
    ''' Decimal keeps amounts exact in base ten: 0.1D + 0.2D equals 0.3D, where Double would not.
    ''' Under VB lifted arithmetic, a total that adds an Amnt_NR of Nothing becomes Nothing, so sums
    ''' need to skip unset amounts or supply a default for them.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Activ_YN As String
    Private m_Cust_ID As Decimal?
    ''' <summary>
    ''' The pay code and its name text are kept apart, and the class never looks one up from the
    ''' other.
    ''' </summary>
    Private m_Ref_Sale_Pay_CD As String
    Private m_Pymt_Pay_Name_TX As String
    Private m_Pay_DT As DateTime?
    ''' <summary>
    ''' Each house-related ID is its own nullable field. Setting one does not clear or fill the
    ''' others, so a record can carry any mix of them, including all Nothing.
    ''' </summary>
    Private m_HousePymt_Sale_Dtl_ID As Decimal?
    Private m_HouseCharge_Pymt_ID As Decimal?
    Private m_HouseCharge_Return_Pymt_ID As Decimal?
    Private m_HouseChargeSale_ID As Decimal?
    Private m_HousePymtSale_ID As Decimal?
    ''' <summary>
    ''' The two POS_Sale_NR members are separate from the Sale_ID members above. A sale number and a
    ''' sale ID for the same side are not checked against each other.
    ''' </summary>
    Private m_HouseChargePOS_Sale_NR As Decimal?
    Private m_HousePymtPOS_Sale_NR As Decimal?
    ''' <summary>
    ''' These link values are held as String, unlike the numeric IDs around them, so they compare as
    ''' text. For example, "7" and "07" are different values.
    ''' </summary>
    Private m_HouseCharge_Accounting_Link_ID As String
    Private m_HousePymt_Accounting_Link_ID As String
    ''' <summary>
    ''' The prepayment invoice ID and its number text are independent fields, both empty until
    ''' assigned.
    ''' </summary>
    Private m_PrePayment_Invoice_ID As Decimal?
    Private m_PrePaymentInvoiceNo_TX As String
    Private m_HouseChargeInvoiceID As Decimal?
    Private m_HouseChargeInvoiceNo_TX As String
    Private m_HousePymtInvoiceID As Decimal?
    ''' <summary>
    ''' The property name uses Payment, while the ID beside it uses Pymt. Both names must be used
    ''' exactly as written.
    ''' </summary>
    Private m_HousePaymentInvoiceNo_TX As String
    Private m_HousePymt_Pymt_ID As Decimal?
    Private m_Check_TX As String
    ''' <summary>
    ''' Sale_Pay_Name_TX is a separate field from Pymt_Pay_Name_TX. Assigning one does not change
    ''' the other.
    ''' </summary>
    Private m_Sale_Pay_Name_TX As String
    Private m_Doc_Num_TX As String
    ''' <summary>
    ''' OriginalMod_DT is stored apart from Mod_DT, and no setter copies between them.
    ''' </summary>
    Private m_OriginalMod_DT As DateTime?

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Pymt_Dtl_ID() As Decimal?
        Get
            Return m_Pymt_Dtl_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Pymt_Dtl_ID = value
        End Set
    End Property

    Public Property Amnt_NR() As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Cust_ID() As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property

    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Sale_Pay_CD = value
        End Set
    End Property

    Public Property Pymt_Pay_Name_TX() As String
        Get
            Return m_Pymt_Pay_Name_TX
        End Get
        Set(ByVal value As String)
            m_Pymt_Pay_Name_TX = value
        End Set
    End Property

    Public Property Pay_DT() As DateTime?
        Get
            Return m_Pay_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Pay_DT = value
        End Set
    End Property

    Public Property HousePymt_Sale_Dtl_ID() As Decimal?
        Get
            Return m_HousePymt_Sale_Dtl_ID
        End Get
        Set(ByVal value As Decimal?)
            m_HousePymt_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property HouseCharge_Pymt_ID() As Decimal?
        Get
            Return m_HouseCharge_Pymt_ID
        End Get
        Set(ByVal value As Decimal?)
            m_HouseCharge_Pymt_ID = value
        End Set
    End Property

    Public Property HouseCharge_Return_Pymt_ID() As Decimal?
        Get
            Return m_HouseCharge_Return_Pymt_ID
        End Get
        Set(ByVal value As Decimal?)
            m_HouseCharge_Return_Pymt_ID = value
        End Set
    End Property

    Public Property HouseChargeSale_ID() As Decimal?
        Get
            Return m_HouseChargeSale_ID
        End Get
        Set(ByVal value As Decimal?)
            m_HouseChargeSale_ID = value
        End Set
    End Property

    Public Property HousePymtSale_ID() As Decimal?
        Get
            Return m_HousePymtSale_ID
        End Get
        Set(ByVal value As Decimal?)
            m_HousePymtSale_ID = value
        End Set
    End Property

    Public Property HouseChargePOS_Sale_NR() As Decimal?
        Get
            Return m_HouseChargePOS_Sale_NR
        End Get
        Set(ByVal value As Decimal?)
            m_HouseChargePOS_Sale_NR = value
        End Set
    End Property

    Public Property HousePymtPOS_Sale_NR() As Decimal?
        Get
            Return m_HousePymtPOS_Sale_NR
        End Get
        Set(ByVal value As Decimal?)
            m_HousePymtPOS_Sale_NR = value
        End Set
    End Property

    Public Property HouseCharge_Accounting_Link_ID() As String
        Get
            Return m_HouseCharge_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_HouseCharge_Accounting_Link_ID = value
        End Set
    End Property

    Public Property HousePymt_Accounting_Link_ID() As String
        Get
            Return m_HousePymt_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_HousePymt_Accounting_Link_ID = value
        End Set
    End Property

    Public Property PrePayment_Invoice_ID() As Decimal?
        Get
            Return m_PrePayment_Invoice_ID
        End Get
        Set(ByVal value As Decimal?)
            m_PrePayment_Invoice_ID = value
        End Set
    End Property

    Public Property PrePaymentInvoiceNo_TX() As String
        Get
            Return m_PrePaymentInvoiceNo_TX
        End Get
        Set(ByVal value As String)
            m_PrePaymentInvoiceNo_TX = value
        End Set
    End Property

    Public Property HouseChargeInvoiceID() As Decimal?
        Get
            Return m_HouseChargeInvoiceID
        End Get
        Set(ByVal value As Decimal?)
            m_HouseChargeInvoiceID = value
        End Set
    End Property

    Public Property HouseChargeInvoiceNo_TX() As String
        Get
            Return m_HouseChargeInvoiceNo_TX
        End Get
        Set(ByVal value As String)
            m_HouseChargeInvoiceNo_TX = value
        End Set
    End Property

    Public Property HousePymtInvoiceID() As Decimal?
        Get
            Return m_HousePymtInvoiceID
        End Get
        Set(ByVal value As Decimal?)
            m_HousePymtInvoiceID = value
        End Set
    End Property

    Public Property HousePaymentInvoiceNo_TX() As String
        Get
            Return m_HousePaymentInvoiceNo_TX
        End Get
        Set(ByVal value As String)
            m_HousePaymentInvoiceNo_TX = value
        End Set
    End Property

    Public Property HousePymt_Pymt_ID() As Decimal?
        Get
            Return m_HousePymt_Pymt_ID
        End Get
        Set(ByVal value As Decimal?)
            m_HousePymt_Pymt_ID = value
        End Set
    End Property

    Public Property Check_TX() As String
        Get
            Return m_Check_TX
        End Get
        Set(ByVal value As String)
            m_Check_TX = value
        End Set
    End Property

    Public Property Sale_Pay_Name_TX() As String
        Get
            Return m_Sale_Pay_Name_TX
        End Get
        Set(ByVal value As String)
            m_Sale_Pay_Name_TX = value
        End Set
    End Property

    Public Property Doc_Num_TX() As String
        Get
            Return m_Doc_Num_TX
        End Get
        Set(ByVal value As String)
            m_Doc_Num_TX = value
        End Set
    End Property

    Public Property OriginalMod_DT() As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
