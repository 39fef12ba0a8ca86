''' <summary>
''' Holds one sale as a serializable header object that also carries its lines and payments in the
''' arrays PosSaleDtls and PosPymts. Each property is a direct getter and setter over a private
''' field, except Cust_Info_TX, which stores into an Object field and converts back with CStr. The
''' DtoGUID, the three flags and Originalchange_dt have the same shape as in dtoPosPymt and
''' dtoPosSaleDtl. Nothing in the class sets them, so callers manage them. No total, status or link
''' to the children is computed here.
''' </summary>
<Serializable()> _
Public Class dtoPosSale
#Region " Dto Boilerplate code"
    ''' <summary>
    ''' A fresh Guid per instance identifies the sale while Sale_ID is still Nothing. Serializing
    ''' and reading back keeps the stored value instead of making a new one.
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
    ''' Editing header fields or replacing the child arrays leaves this flag as it was. It changes
    ''' only when assigned.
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
    ''' This field is Nothing until assigned, not an empty array, so loops over it need a Nothing
    ''' check first. The array is held by reference, so changes made through the caller's reference
    ''' show up here too. The lines are not told which sale owns them. Their Sale_ID and POS_Sale_NR
    ''' have to be set separately.
    ''' </summary>
    Private m_PosSaleDtls As dtoPosSaleDtl()
    Public Property PosSaleDtls() As dtoPosSaleDtl()
        Get
            Return m_PosSaleDtls
        End Get

        Set(ByVal Value As dtoPosSaleDtl())
            m_PosSaleDtls = Value
        End Set
    End Property

    ''' <summary>
    ''' The same rules apply as for PosSaleDtls: the array is Nothing by default and shared by
    ''' reference. Each dtoPosPymt carries its own Sale_ID and pos_sale_nr, and nothing here keeps
    ''' those in step with this header.
    ''' </summary>
    Private m_PosPymts As dtoPosPymt()
    Public Property PosPymts() As dtoPosPymt()
        Get
            Return m_PosPymts
        End Get

        Set(ByVal Value As dtoPosPymt())
            m_PosPymts = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so a sale that has not been given an id holds Nothing here.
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

    Private m_Cust_Card_CD As String
    Public Property Cust_Card_CD() As String
        Get
            Return m_Cust_Card_CD
        End Get

        Set(ByVal Value As String)
            m_Cust_Card_CD = Value
        End Set
    End Property

    Private m_emp_id As Nullable(Of Decimal)
    Public Property emp_id() As Nullable(Of Decimal)
        Get
            Return m_emp_id
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_emp_id = Value
        End Set
    End Property

    Private m_POS_Sale_NR As Nullable(Of Decimal)
    Public Property POS_Sale_NR() As Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_POS_Sale_NR = Value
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


    Private m_Store_ID As Nullable(Of Decimal)
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Store_ID = Value
        End Set
    End Property


    Private m_Trans_DT As Nullable(Of Date)
    Public Property Trans_DT() As Nullable(Of Date)
        Get
            Return m_Trans_DT
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_Trans_DT = Value
        End Set
    End Property


    ''' <summary>
    ''' Stored as free text with no check on its value. An unset sale has Nothing here rather than
    ''' any default.
    ''' </summary>
    Private m_Void_YN As String
    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get

        Set(ByVal Value As String)
            m_Void_YN = Value
        End Set
    End Property


    Private m_Trans_Complete_DT As Nullable(Of Date)
    Public Property Trans_Complete_DT() As Nullable(Of Date)
        Get
            Return m_Trans_Complete_DT
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_Trans_Complete_DT = Value
        End Set
    End Property


    ''' <summary>
    ''' This class has two status strings, this one and Sale_Sts_CD further down. They are stored
    ''' independently, and setting one does not change the other.
    ''' </summary>
    Private m_ref_sale_sts_cd As String
    Public Property ref_sale_sts_cd() As String
        Get
            Return m_ref_sale_sts_cd
        End Get

        Set(ByVal Value As String)
            m_ref_sale_sts_cd = Value
        End Set
    End Property


    ''' <summary>
    ''' Stored as assigned. It is not computed from the PosSaleDtls amounts or checked against the
    ''' payments in PosPymts.
    ''' </summary>
    Private m_Total_NR As Nullable(Of Decimal)
    Public Property Total_NR() As Nullable(Of Decimal)
        Get
            Return m_Total_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Total_NR = Value
        End Set
    End Property


    Private m_change_dt As Nullable(Of Date)
    Public Property change_dt() As Nullable(Of Date)
        Get
            Return m_change_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_change_dt = Value
        End Set
    End Property


    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get

        Set(ByVal Value As String)
            m_Activ_YN = Value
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


    Private m_Card_No_TX As String
    Public Property Card_No_TX() As String
        Get
            Return m_Card_No_TX
        End Get

        Set(ByVal Value As String)
            m_Card_No_TX = Value
        End Set
    End Property


    Private m_Invoice_ID As Nullable(Of Decimal)
    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            Return m_Invoice_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Invoice_ID = Value
        End Set
    End Property


    Private m_Total_Points_Earned_NR As Nullable(Of Decimal)
    Public Property Total_Points_Earned_NR() As Nullable(Of Decimal)
        Get
            Return m_Total_Points_Earned_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Total_Points_Earned_NR = Value
        End Set
    End Property


    Private m_Sale_Sts_CD As String
    Public Property Sale_Sts_CD() As String
        Get
            Return m_Sale_Sts_CD
        End Get

        Set(ByVal Value As String)
            m_Sale_Sts_CD = Value
        End Set
    End Property

    ''' <summary>
    ''' A String, unlike the nullable Decimal ids elsewhere in the class, so it cannot be compared
    ''' to them without conversion.
    ''' </summary>
    Private m_SuspendSale_ID As String
    Public Property SuspendSale_ID() As String
        Get
            Return m_SuspendSale_ID
        End Get

        Set(ByVal Value As String)
            m_SuspendSale_ID = Value
        End Set
    End Property


    ''' <summary>
    ''' The backing field is typed Object, but the only setter takes a String, so the field only
    ''' ever holds a String or Nothing. CStr in the getter returns that String unchanged, and
    ''' Nothing stays Nothing.
    ''' </summary>
    Private m_Cust_Info_TX As Object
    Public Property Cust_Info_TX() As String
        Get
            Return CStr(m_Cust_Info_TX)
        End Get

        Set(ByVal Value As String)
            m_Cust_Info_TX = Value
        End Set
    End Property


#Region " Optimistic Concurrency DTO Code "
    ''' <summary>
    ''' Kept apart from change_dt, and nothing here copies one into the other. Loading code must
    ''' fill both for a concurrency check to have a baseline.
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
