''' <summary>
''' Holds one vendor invoice as plain data: its own fields, text fields (vendor, terms, warehouse
''' and remit-to address) that sit beside matching IDs, and two arrays of line details and expenses.
''' Each property only stores and returns its field, so totals, dates and text are whatever the
''' caller loaded and are never computed from the IDs, dates or arrays. Both arrays are kept by
''' reference and default to Nothing. Serializing a populated invoice writes all fields and the
''' array contents, which requires dtoVendorInvoiceDtl and dtoVendorInvoiceExpense to be
''' serializable as well.
''' </summary>
<Serializable()>
Public Class dtoVendorInvoice

    ''' <summary>
    ''' Detail lines only; expenses live in the separate array below, and no member merges or totals
    ''' the two.
    ''' </summary>
    Private m_VendorInvoiceDtls As dtoVendorInvoiceDtl()
    ''' <summary>
    ''' May be Nothing, empty or populated independently of VendorInvoiceDtls.
    ''' </summary>
    Private m_VendorInvoiceExpenses As dtoVendorInvoiceExpense()

#Region " Class Members "

    Private m_Vendor_Invoice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Status code kept apart from the Status text field; neither setter updates the other.
    ''' </summary>
    Private m_Ref_Vendor_Invoice_Sts_CD As String
    ''' <summary>
    ''' Setting the terms ID changes neither TermName nor Due_DT; callers must refresh those
    ''' themselves.
    ''' </summary>
    Private m_Ref_Terms_ID As Nullable(Of Decimal)
    Private m_Invoice_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Stored as given, not calculated from Invoice_DT and the terms, so it can even precede the
    ''' invoice date if a caller supplies such a value.
    ''' </summary>
    Private m_Due_DT As Nullable(Of DateTime)
    Private m_Remit_To_Name_TX As String
    ''' <summary>
    ''' This ID and the Remit_To_Address, City, State, Zip and Country strings are unrelated fields
    ''' here, so changing the ID leaves the old text in place.
    ''' </summary>
    Private m_Remit_To_Address_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A second address ID with no tie to Remit_To_Address_ID; the two may hold the same or
    ''' different values.
    ''' </summary>
    Private m_Default_Address_ID As Nullable(Of Decimal)
    Private m_Comments_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Warehouse_Name_TX does not follow this ID; each holds only what was assigned to it.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Vendor_ID, PayTo_Vendor_ID and Vendor_Name_TX are independent; the name is never looked up
    ''' from either ID.
    ''' </summary>
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Status As String
    Private m_Remit_To_Address As String
    Private m_Remit_To_City As String
    Private m_Remit_To_State As String
    Private m_Remit_To_Zip As String
    Private m_Remit_To_Country As String
    Private m_Vendor_Name_TX As String
    Private m_TermName As String
    Private m_Warehouse_Name_TX As String
    Private m_Vendor_Invoice_No_TX As String
    Private m_Vendor_PO_TX As String
    ''' <summary>
    ''' Not derived from the detail or expense arrays: with details of 10.00 and 5.00 loaded and
    ''' nothing assigned here, this still reads Nothing.
    ''' </summary>
    Private m_Vendor_Invoice_Total_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Can be set regardless of status; no check ties it to Ref_Vendor_Invoice_Sts_CD or Status.
    ''' </summary>
    Private m_Complete_DT As Nullable(Of DateTime)
    Private m_Vendor_Account_TX As String
    Private m_PayTo_Vendor_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Any String is accepted; the class applies no rule to its value.
    ''' </summary>
    Private m_Imported_YN As String
    ''' <summary>
    ''' Independent of Mod_DT; assigning Mod_DT leaves this untouched.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Supplied by callers only; the class creates no Guid of its own.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Not raised when details, expenses or any field change; tracking edits is left to the caller.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

    ''' <summary>
    ''' Hands back the stored array itself, so edits to its elements act directly on this invoice's
    ''' details.
    ''' </summary>
    Public Property VendorInvoiceDtls() As dtoVendorInvoiceDtl()
        Get
            Return m_VendorInvoiceDtls
        End Get
        Set(ByVal value As dtoVendorInvoiceDtl())
            m_VendorInvoiceDtls = value
        End Set
    End Property

    Public Property VendorInvoiceExpenses() As dtoVendorInvoiceExpense()
        Get
            Return m_VendorInvoiceExpenses
        End Get
        Set(ByVal value As dtoVendorInvoiceExpense())
            m_VendorInvoiceExpenses = value
        End Set
    End Property

#Region " Class Members "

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

    Public Property Vendor_Invoice_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_Invoice_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_Invoice_ID = value
        End Set
    End Property

    Public Property Ref_Vendor_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Vendor_Invoice_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Vendor_Invoice_Sts_CD = value
        End Set
    End Property

    Public Property Ref_Terms_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Terms_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Terms_ID = value
        End Set
    End Property

    Public Property Invoice_DT() As Nullable(Of DateTime)
        Get
            Return m_Invoice_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Invoice_DT = value
        End Set
    End Property

    Public Property Due_DT() As Nullable(Of DateTime)
        Get
            Return m_Due_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Due_DT = value
        End Set
    End Property

    Public Property Remit_To_Name_TX() As String
        Get
            Return m_Remit_To_Name_TX
        End Get
        Set(ByVal value As String)
            m_Remit_To_Name_TX = value
        End Set
    End Property

    Public Property Remit_To_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Remit_To_Address_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Remit_To_Address_ID = value
        End Set
    End Property

    Public Property Default_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Default_Address_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Address_ID = value
        End Set
    End Property

    Public Property Comments_TX() As String
        Get
            Return m_Comments_TX
        End Get
        Set(ByVal value As String)
            m_Comments_TX = value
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

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property

    Public Property Remit_To_Address() As String
        Get
            Return m_Remit_To_Address
        End Get
        Set(ByVal value As String)
            m_Remit_To_Address = value
        End Set
    End Property

    Public Property Remit_To_City() As String
        Get
            Return m_Remit_To_City
        End Get
        Set(ByVal value As String)
            m_Remit_To_City = value
        End Set
    End Property

    Public Property Remit_To_State() As String
        Get
            Return m_Remit_To_State
        End Get
        Set(ByVal value As String)
            m_Remit_To_State = value
        End Set
    End Property

    Public Property Remit_To_Zip() As String
        Get
            Return m_Remit_To_Zip
        End Get
        Set(ByVal value As String)
            m_Remit_To_Zip = value
        End Set
    End Property

    Public Property Remit_To_Country() As String
        Get
            Return m_Remit_To_Country
        End Get
        Set(ByVal value As String)
            m_Remit_To_Country = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property TermName() As String
        Get
            Return m_TermName
        End Get
        Set(ByVal value As String)
            m_TermName = value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    Public Property Vendor_Invoice_No_TX() As String
        Get
            Return m_Vendor_Invoice_No_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Invoice_No_TX = value
        End Set
    End Property

    Public Property Vendor_PO_TX() As String
        Get
            Return m_Vendor_PO_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_PO_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing when unset; code summing invoice totals must check HasValue, since .Value on
    ''' an unset Nullable throws InvalidOperationException.
    ''' </summary>
    Public Property Vendor_Invoice_Total_NR() As Nullable(Of Decimal)
        Get
            Return m_Vendor_Invoice_Total_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_Invoice_Total_NR = value
        End Set
    End Property

    Public Property Complete_DT() As Nullable(Of DateTime)
        Get
            Return m_Complete_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Complete_DT = value
        End Set
    End Property

    Public Property Vendor_Account_TX() As String
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Account_TX = value
        End Set
    End Property

    Public Property PayTo_Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_PayTo_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_PayTo_Vendor_ID = value
        End Set
    End Property

    Public Property Imported_YN() As String
        Get
            Return m_Imported_YN
        End Get
        Set(ByVal value As String)
            m_Imported_YN = value
        End Set
    End Property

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
