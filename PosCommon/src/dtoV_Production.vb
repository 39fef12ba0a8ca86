''' <summary>
''' Holds one line of production data, tying an invoice and its detail line to an item, a quantity,
''' a customer, a category and a production date, along with notes, option text and invoice status.
''' Every property is a direct read and write of its private field with no checks. Values that come
''' in pairs, such as ids and names or a status code and its name, agree only if the code filling
''' the object sets both. The DtoGUID and the IsInserted, HasChanges and IsDeleted flags are
''' likewise set only by callers.
''' </summary>
<Serializable>
Public Class dtoV_Production

    ''' <summary>
    ''' With a formatter that honors &lt;Serializable&gt;, these private fields are written by name.
    ''' A rename or type change here breaks reading previously serialized rows.
    ''' </summary>
    Private m_Invoice_ID As Decimal?
    Private m_InvoiceNo_TX As String
    Private m_Item_ID As Decimal?
    Private m_Qty_NR As Decimal?
    Private m_Item_Name_TX As String
    Private m_Cust_Name_TX As String
    Private m_Cust_ID As Decimal?
    Private m_Production_DT As DateTime?
    Private m_Category_ID As Decimal?
    Private m_Customer_Notes_TX As String
    Private m_Item_Notes_TX As String
    Private m_Category_Name_TX As String
    Private m_UPC_TX As String
    Private m_Invoice_Dtl_ID As Decimal?
    Private m_Option_Values_Tx As String
    Private m_Ref_Invoice_Sts_CD As String
    Private m_Ref_Invoice_Status_Name As String

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    Private m_DtoGUID As System.Guid

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Private m_IsInserted As Boolean

    ''' <summary>
    ''' No data setter in this class raises this flag. Code that edits a field must set it itself
    ''' when later steps depend on it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Private m_HasChanges As Boolean

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Invoice_ID and InvoiceNo_TX are kept separately. A numeric id and its text form are not
    ''' derived from each other here.
    ''' </summary>
    Public Property Invoice_ID() As Decimal?
        Get
            Return m_Invoice_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Invoice_ID = value
        End Set
    End Property
    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)
            m_InvoiceNo_TX = value
        End Set
    End Property
    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property
    ''' <summary>
    ''' As a Decimal?, this accepts fractional amounts such as 1.5, and keeps an unknown quantity
    ''' (Nothing) apart from 0.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Qty_NR = value
        End Set
    End Property
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Item_Name_TX = value
        End Set
    End Property
    Public Property Cust_Name_TX() As String
        Get
            Return m_Cust_Name_TX
        End Get
        Set(ByVal value As String)
            m_Cust_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Cust_ID and Cust_Name_TX are independent. Changing the id does not refresh the name.
    ''' </summary>
    Public Property Cust_ID() As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property
    Public Property Production_DT() As DateTime?
        Get
            Return m_Production_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Production_DT = value
        End Set
    End Property
    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Category_ID = value
        End Set
    End Property
    Public Property Customer_Notes_TX() As String
        Get
            Return m_Customer_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Customer_Notes_TX = value
        End Set
    End Property
    Public Property Item_Notes_TX() As String
        Get
            Return m_Item_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Item_Notes_TX = value
        End Set
    End Property
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            m_Category_Name_TX = value
        End Set
    End Property
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property
    ''' <summary>
    ''' This is stored apart from Invoice_ID. Both must be set to identify a specific detail line.
    ''' </summary>
    Public Property Invoice_Dtl_ID() As Decimal?
        Get
            Return m_Invoice_Dtl_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Invoice_Dtl_ID = value
        End Set
    End Property
    Public Property Option_Values_Tx() As String
        Get
            Return m_Option_Values_Tx
        End Get
        Set(ByVal value As String)
            m_Option_Values_Tx = value
        End Set
    End Property
    ''' <summary>
    ''' Ref_Invoice_Sts_CD and Ref_Invoice_Status_Name are set separately, so a code and a name can
    ''' disagree if a caller updates only one.
    ''' </summary>
    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Invoice_Sts_CD = value
        End Set
    End Property
    Public Property Ref_Invoice_Status_Name() As String
        Get
            Return m_Ref_Invoice_Status_Name
        End Get
        Set(ByVal value As String)
            m_Ref_Invoice_Status_Name = value
        End Set
    End Property

End Class
