' Represents one row of a sale lookup: sale and register numbers, the store's id, number and name,
' transaction and completion dates, type, total, customer id and name, card number text, an
' invoice id and a suspended-sale id. All values are nullable types or strings that pass straight
' through their properties, so an unset field reads back as Nothing rather than zero or a default
' date. Store and customer names sit beside their ids with no link between them, and the tracking
' flags and DtoGUID are carried but never set by this class.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosSaleSearch
    ''' <summary>
    ''' Sale_ID and POS_Sale_NR are separate values; the class never derives one from the other.
    ''' </summary>
    Private m_Sale_ID As Decimal?
    Private m_POS_Sale_NR As Decimal?
    Private m_Reg_Num_NR As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Store_Number_TX As String
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' Trans_DT and Trans_Complete_DT are independent; either can be Nothing while the other has a
    ''' value, and the class does not check that one comes before the other.
    ''' </summary>
    Private m_Trans_DT As Date?
    Private m_Void_YN As String
    Private m_Trans_Complete_DT As Date?
    Private m_Sale_Type_CD As String
    ''' <summary>
    ''' Decimal holds values without binary rounding, so 0.1D + 0.2D is exactly 0.3D; arithmetic
    ''' with an unset total stays Nothing, e.g. Total_NR + 5D is Nothing while the field is unset.
    ''' </summary>
    Private m_Total_NR As Decimal?
    Private m_Change_DT As Date?
    Private m_Activ_YN As String
    Private m_Cust_ID As Decimal?
    Private m_Customer_Name_TX As String
    ''' <summary>
    ''' Card_No_TX is kept exactly as assigned; the class does not mask, trim or check its length.
    ''' </summary>
    Private m_Card_No_TX As String
    Private m_Invoice_ID As Decimal?
    ''' <summary>
    ''' Unlike the other ids here, SuspendSale_ID is a String, so under Option Strict On a numeric
    ''' id needs an explicit conversion such as CStr before it can be assigned.
    ''' </summary>
    Private m_SuspendSale_ID As String
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' These four members are plain flags with no link to the data fields; setting Total_NR or any
    ''' other property leaves them unchanged.
    ''' </summary>
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property Sale_ID As Decimal?
        Get
            Return m_Sale_ID
        End Get
        Set(value As Decimal?)
            m_Sale_ID = value
        End Set
    End Property
    Public Property POS_Sale_NR As Decimal?
        Get
            Return m_POS_Sale_NR
        End Get
        Set(value As Decimal?)
            m_POS_Sale_NR = value
        End Set
    End Property
    Public Property Reg_Num_NR As Decimal?
        Get
            Return m_Reg_Num_NR
        End Get
        Set(value As Decimal?)
            m_Reg_Num_NR = value
        End Set
    End Property
    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property
    Public Property Store_Number_TX As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(value As String)
            m_Store_Number_TX = value
        End Set
    End Property
    Public Property Store_Name_TX As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(value As String)
            m_Store_Name_TX = value
        End Set
    End Property
    Public Property Trans_DT As Date?
        Get
            Return m_Trans_DT
        End Get
        Set(value As Date?)
            m_Trans_DT = value
        End Set
    End Property
    Public Property Void_YN As String
        Get
            Return m_Void_YN
        End Get
        Set(value As String)
            m_Void_YN = value
        End Set
    End Property
    Public Property Trans_Complete_DT As Date?
        Get
            Return m_Trans_Complete_DT
        End Get
        Set(value As Date?)
            m_Trans_Complete_DT = value
        End Set
    End Property
    Public Property Sale_Type_CD As String
        Get
            Return m_Sale_Type_CD
        End Get
        Set(value As String)
            m_Sale_Type_CD = value
        End Set
    End Property
    Public Property Total_NR As Decimal?
        Get
            Return m_Total_NR
        End Get
        Set(value As Decimal?)
            m_Total_NR = value
        End Set
    End Property
    Public Property Change_DT As Date?
        Get
            Return m_Change_DT
        End Get
        Set(value As Date?)
            m_Change_DT = value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Cust_ID and Customer_Name_TX are set separately; clearing one does not clear the other.
    ''' </summary>
    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property
    Public Property Customer_Name_TX As String
        Get
            Return m_Customer_Name_TX
        End Get
        Set(value As String)
            m_Customer_Name_TX = value
        End Set
    End Property
    Public Property Card_No_TX As String
        Get
            Return m_Card_No_TX
        End Get
        Set(value As String)
            m_Card_No_TX = value
        End Set
    End Property
    Public Property Invoice_ID As Decimal?
        Get
            Return m_Invoice_ID
        End Get
        Set(value As Decimal?)
            m_Invoice_ID = value
        End Set
    End Property
    Public Property SuspendSale_ID As String
        Get
            Return m_SuspendSale_ID
        End Get
        Set(value As String)
            m_SuspendSale_ID = value
        End Set
    End Property
End Class
