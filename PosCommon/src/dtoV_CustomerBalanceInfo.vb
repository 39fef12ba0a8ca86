''' <summary>
''' Carries one entry of a customer's balance history: the sale, customer, amount, payment type, pay
''' and create dates, register and sale numbers, card, check and document text, invoice and payment
''' IDs with the invoice number, reference codes, the customer's full name and an active flag. Each
''' property reads or writes its own field with no checks or derived values, so any balance must be
''' added up by the code that collects these entries. It keeps the same four common flags as the
''' other DTOs, which change only when callers set them. Being Serializable, all private fields go
''' with the object under runtime serialization.
''' </summary>
<Serializable()>
Public Class dtoV_CustomerBalanceInfo


    Private m_Sale_ID As Decimal?
    Private m_Cust_ID As Decimal?
    ''' <summary>
    ''' Nullable; Nothing means no amount was given, which HasValue separates from a real 0.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    ''' <summary>
    ''' Free text; the class does not limit it to a set of payment types.
    ''' </summary>
    Private m_PymtType As String
    ''' <summary>
    ''' Separate from m_Creat_DT; neither is filled from the other.
    ''' </summary>
    Private m_Pay_DT As DateTime?
    Private m_Creat_DT As DateTime?
    Private m_Reg_Num_NR As Decimal?
    ''' <summary>
    ''' Lowercase name is used as it stands; the property below keeps the same spelling.
    ''' </summary>
    Private m_pos_sale_nr As Decimal?
    Private m_Card_No_TX As String
    Private m_Ref_Sale_Pay_CD As String
    ''' <summary>
    ''' Both m_Invoice_ID and m_InvoiceNo_TX are held, and nothing checks that they refer to the
    ''' same invoice.
    ''' </summary>
    Private m_Invoice_ID As Decimal?
    Private m_Pymt_ID As Decimal?
    Private m_InvoiceNo_TX As String
    ''' <summary>
    ''' Kept apart from m_Ref_Sale_Pay_CD; the class does not relate the two codes.
    ''' </summary>
    Private m_Pay_CD As String
    Private m_Doc_Num_TX As String
    Private m_Ref_Customer_CD As String
    ''' <summary>
    ''' Stored as one string; the class does not build it from name parts.
    ''' </summary>
    Private m_FullName As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Text field, so check identifiers with leading zeros or letters are kept as given.
    ''' </summary>
    Private m_Check_TX As String

#Region "DTO Common Properties"
    Private m_DtoGUID As Guid
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

    Private m_IsInserted As Boolean
	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

    Private m_HasChanges As Boolean
	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property

    Private m_IsDeleted As Boolean
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property
#End Region


    Public Property Sale_ID As Decimal?
        Get
            Return m_Sale_ID
        End Get
        Set(value As Decimal?)
            m_Sale_ID = value
        End Set
    End Property
    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property
    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Its setter writes Value, which refers to the value parameter because Visual Basic
    ''' identifiers ignore case; Invoice_ID and Ref_Customer_CD do the same.
    ''' </summary>
    Public Property PymtType As String
        Get
            Return m_PymtType
        End Get
        Set(value As String)
            m_PymtType = Value
        End Set
    End Property
    Public Property Pay_DT As DateTime?
        Get
            Return m_Pay_DT
        End Get
        Set(value As DateTime?)
            m_Pay_DT = value
        End Set
    End Property
    Public Property Creat_DT As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(value As DateTime?)
            m_Creat_DT = value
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
    ''' <summary>
    ''' Nullable decimal, so a missing sale number is Nothing rather than 0.
    ''' </summary>
    Public Property pos_sale_nr As Decimal?
        Get
            Return m_pos_sale_nr
        End Get
        Set(value As Decimal?)
            m_pos_sale_nr = value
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
    Public Property Ref_Sale_Pay_CD As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Pay_CD = value
        End Set
    End Property
    Public Property Invoice_ID As Decimal?
        Get
            Return m_Invoice_ID
        End Get
        Set(value As Decimal?)
            m_Invoice_ID = Value
        End Set
    End Property
    Public Property Pymt_ID As Decimal?
        Get
            Return m_Pymt_ID
        End Get
        Set(value As Decimal?)
            m_Pymt_ID = value
        End Set
    End Property
    Public Property InvoiceNo_TX As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property
    Public Property Pay_CD As String
        Get
            Return m_Pay_CD
        End Get
        Set(value As String)
            m_Pay_CD = value
        End Set
    End Property
    Public Property Doc_Num_TX As String
        Get
            Return m_Doc_Num_TX
        End Get
        Set(value As String)
            m_Doc_Num_TX = value
        End Set
    End Property
    Public Property Ref_Customer_CD As String
        Get
            Return m_Ref_Customer_CD
        End Get
        Set(value As String)
            m_Ref_Customer_CD = Value
        End Set
    End Property
    Public Property FullName As String
        Get
            Return m_FullName
        End Get
        Set(value As String)
            m_FullName = value
        End Set
    End Property
    ''' <summary>
    ''' Free text with no check, so anything other than a Y or N, or Nothing, is stored unchanged.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Check_TX As String
        Get
            Return m_Check_TX
        End Get
        Set(value As String)
            m_Check_TX = value
        End Set
    End Property

End Class
