''' <summary>
''' Holds one accounting entry as plain data. It carries debit and credit account, item and
''' department IDs, an amount and an entry date. A group of nullable IDs names other records, such
''' as Inventory_Receive_ID, Vendor_Invoice_ID, Mfg_Order_ID and Reg_Bal_Batch_ID, and audit stamps
''' and tracking members complete it. Each property is a straight pass-through to its private field
''' with no validation, so any combination of set and unset IDs is accepted. Links to other records
''' are kept only as ID values, never as object references, and the Serializable attribute lets all
''' fields travel together in serialized form.
''' </summary>
<Serializable()>
Public Class dtoAccountingEntry

#Region " Class Members "

    ''' <summary>
    ''' Nothing on a new instance; this class neither assigns nor validates it, so uniqueness
    ''' depends entirely on whoever fills it in.
    ''' </summary>
    Private m_Accounting_Entry_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The debit account, item and department IDs (this field, the next one, and
    ''' Debit_Accounting_Dept_ID further down) are independent; none is required before the others
    ''' can be set.
    ''' </summary>
    Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
    Private m_Debit_Accounting_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The credit side mirrors the debit side with its own account, item and department IDs;
    ''' nothing prevents a credit ID from equalling its debit counterpart.
    ''' </summary>
    Private m_Credit_Accounting_Account_ID As Nullable(Of Decimal)
    Private m_Credit_Accounting_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' One amount for both sides, stored as given with no rounding, sign or range rule, so -12.50
    ''' or 0 passes through unchanged.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' First of the related-record IDs; each is Nullable and independent, and no member here checks
    ''' that only one is set, so an entry may carry none, one or several at once.
    ''' </summary>
    Private m_Inventory_Receive_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Same name and type as dtoVendorInvoice.Vendor_Invoice_ID, so the two values compare directly
    ''' without conversion.
    ''' </summary>
    Private m_Vendor_Invoice_ID As Nullable(Of Decimal)
    Private m_Transfer_ID As Nullable(Of Decimal)
    Private m_Inventory_Adjust_ID As Nullable(Of Decimal)
    Private m_Inventory_Count_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Same name and type as dtoMfgOrder.Mfg_Order_ID; only the ID is held, never the order object
    ''' or its detail arrays.
    ''' </summary>
    Private m_Mfg_Order_ID As Nullable(Of Decimal)
    Private m_Accounting_Batch_ID As Nullable(Of Decimal)
    Private m_Reg_Bal_Summary_ID As Nullable(Of Decimal)
    Private m_Entry_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Same type as dtoAccountingDept.Accounting_Dept_ID, as is Credit_Accounting_Dept_ID, so
    ''' department values compare without conversion.
    ''' </summary>
    Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
    Private m_Credit_Accounting_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Creation date and user are plain fields; the class fills in neither on its own when an
    ''' instance is built.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' More related-record IDs, declared after the audit fields; they behave exactly like the
    ''' earlier group and are equally optional.
    ''' </summary>
    Private m_House_Pymt_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_House_Charge_Pymt_ID As Nullable(Of Decimal)
    Private m_Reg_Bal_Batch_ID As Nullable(Of Decimal)
    Private m_Accounting_Desc_TX As String
    ''' <summary>
    ''' Any String is accepted, including Nothing; no restriction to particular values is applied.
    ''' </summary>
    Private m_Taxable_YN As String
    Private m_Lot_ID As Nullable(Of Decimal)
    Private m_Inventory_Cost_Adjust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Separate from Mod_DT; neither setter updates the other, so both must be set explicitly when
    ''' both are needed.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Assigned only from outside; no code in this class creates a new Guid.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Keeps its last assigned value no matter which data properties change afterwards.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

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

    Public Property Accounting_Entry_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Entry_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Accounting_Entry_ID = value
        End Set
    End Property

    Public Property Debit_Accounting_Account_ID() As Nullable(Of Decimal)
        Get
            Return m_Debit_Accounting_Account_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Debit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Debit_Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Debit_Accounting_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Debit_Accounting_Item_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Account_ID() As Nullable(Of Decimal)
        Get
            Return m_Credit_Accounting_Account_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Credit_Accounting_Account_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Credit_Accounting_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Credit_Accounting_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the Nullable as stored; a caller adding amounts must handle Nothing, because reading
    ''' .Value on an unset amount throws InvalidOperationException.
    ''' </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Receive_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory_Receive_ID = value
        End Set
    End Property

    Public Property Vendor_Invoice_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_Invoice_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_Invoice_ID = value
        End Set
    End Property

    Public Property Transfer_ID() As Nullable(Of Decimal)
        Get
            Return m_Transfer_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Transfer_ID = value
        End Set
    End Property

    Public Property Inventory_Adjust_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Adjust_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory_Adjust_ID = value
        End Set
    End Property

    Public Property Inventory_Count_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Count_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory_Count_ID = value
        End Set
    End Property

    Public Property Mfg_Order_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_Order_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_Order_ID = value
        End Set
    End Property

    Public Property Accounting_Batch_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Accounting_Batch_ID = value
        End Set
    End Property

    Public Property Reg_Bal_Summary_ID() As Nullable(Of Decimal)
        Get
            Return m_Reg_Bal_Summary_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Bal_Summary_ID = value
        End Set
    End Property

    Public Property Entry_DT() As Nullable(Of DateTime)
        Get
            Return m_Entry_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Entry_DT = value
        End Set
    End Property

    Public Property Debit_Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Credit_Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Credit_Accounting_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Credit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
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

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property House_Pymt_Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_House_Pymt_Sale_Dtl_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_House_Pymt_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property House_Charge_Pymt_ID() As Nullable(Of Decimal)
        Get
            Return m_House_Charge_Pymt_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_House_Charge_Pymt_ID = value
        End Set
    End Property

    Public Property Reg_Bal_Batch_ID() As Nullable(Of Decimal)
        Get
            Return m_Reg_Bal_Batch_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Bal_Batch_ID = value
        End Set
    End Property

    Public Property Accounting_Desc_TX() As String
        Get
            Return m_Accounting_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Accounting_Desc_TX = value
        End Set
    End Property

    Public Property Taxable_YN() As String
        Get
            Return m_Taxable_YN
        End Get
        Set(ByVal value As String)
            m_Taxable_YN = value
        End Set
    End Property

    Public Property Lot_ID() As Nullable(Of Decimal)
        Get
            Return m_Lot_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Lot_ID = value
        End Set
    End Property

    Public Property Inventory_Cost_Adjust_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Cost_Adjust_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory_Cost_Adjust_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Reads back whatever was last stored, or Nothing if never assigned; it is not refreshed when
    ''' Mod_DT changes.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
