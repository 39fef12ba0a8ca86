''' <summary>
''' Represents one vendor invoice expense reference row, keyed by a text code and linked to an
''' account through a nullable numeric ID, along with audit and change-tracking members. The
''' properties carry no logic; each returns or replaces its backing field. As a Serializable class,
''' its private fields are what the runtime serializer writes and reads.
''' </summary>
<Serializable> _
Public Class dtoRefVendorInvoiceExpense
    ''' <summary>
    ''' Text key held as given, with no trimming or case changes.
    ''' </summary>
    Private m_Ref_Vendor_Invoice_Expense_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nullable, so an expense code can exist here with no account assigned. The class does not
    ''' check that the ID refers to anything.
    ''' </summary>
    Private m_Accounting_Account_ID As Decimal?
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' Never assigned by the class itself. Callers that need a per-object identity must set it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set by callers after edits. None of the data setters below change it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Ref_Vendor_Invoice_Expense_CD As String
        Get
            Return m_Ref_Vendor_Invoice_Expense_CD
        End Get
        Set(value As String)
            m_Ref_Vendor_Invoice_Expense_CD = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Any text, including Nothing, is accepted and returned unchanged.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Accounting_Account_ID As Decimal?
        Get
            Return m_Accounting_Account_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Account_ID = value
        End Set
    End Property

    ''' <summary>
    ''' A separate slot from Mod_DT. Nothing here copies between them.
    ''' </summary>
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
