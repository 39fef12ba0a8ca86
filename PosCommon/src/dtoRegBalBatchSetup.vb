''' <summary>
''' Carries one setup record and its array of child setup details as a serializable set of private
''' fields behind plain get/set properties. Each property stores exactly what it is given, with no
''' checks between fields, so a caller can assign accounts, vendor and ordering values in any
''' combination. DtoGUID, the state flags and OriginalMod_DT travel with the record for a save path
''' to use, and nothing in the class sets them itself.
''' </summary>
<System.Serializable()> _
Public Class dtoRegBalBatchSetup

#Region " Member Variables "
    ''' <summary>
    ''' SetupDtls starts as Nothing, and the property hands out the same array reference it stores,
    ''' so edits to an element through the getter change this object's details. Element types must
    ''' be serializable too for field-based serialization to succeed.
    ''' </summary>
    Private m_SetupDtls() As dtoRegBalBatchSetupDtl
    Private m_Reg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Url_TX As String
    ''' <summary>
    ''' Order_NR accepts any Decimal or Nothing, including fractions and repeats; nothing here sorts
    ''' SetupDtls or other records by it, so ordering is left to whoever reads it.
    ''' </summary>
    Private m_Order_NR As Nullable(Of Decimal)
    Private m_Ref_Reg_Bal_Batch_Setup_CD As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Source and destination account IDs are independent nullable values: they may be equal, or
    ''' either may be Nothing, since no setter compares them.
    ''' </summary>
    Private m_Source_Accounting_Account_ID As Nullable(Of Decimal)
    Private m_Dest_Accounting_Account_ID As Nullable(Of Decimal)
    Private m_Vendor_ID As Nullable(Of Decimal)

    Private m_OriginalMod_DT As Nullable(Of Date)
    ' Use this to map from/to a corresponding dto on a web service for saving via a web service
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The state flags start False and change only through their own setters; editing a field such
    ''' as Name_TX does not set HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    Private m_HasChanges As Boolean = False
    Private m_IsDeleted As Boolean = False

#End Region

#Region " Properties "
    Public Property SetupDtls() As dtoRegBalBatchSetupDtl()
        Get
            Return m_SetupDtls
        End Get
        Set(ByVal Value As dtoRegBalBatchSetupDtl())
            m_SetupDtls = Value
        End Set
    End Property

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property


    Public Property Reg_Bal_Batch_Setup_ID() As Nullable(Of Decimal)
        Get
            Return m_Reg_Bal_Batch_Setup_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Reg_Bal_Batch_Setup_ID = Value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property

    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            m_Desc_TX = Value
        End Set
    End Property

    Public Property Url_TX() As String
        Get
            Return m_Url_TX
        End Get
        Set(ByVal Value As String)
            ' Url_TX is stored as given; nothing parses or checks it as a URL.
            m_Url_TX = Value
        End Set
    End Property

    Public Property Order_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Order_NR = Value
        End Set
    End Property

    Public Property Ref_Reg_Bal_Batch_Setup_CD() As String
        Get
            Return m_Ref_Reg_Bal_Batch_Setup_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Reg_Bal_Batch_Setup_CD = Value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Activ_YN is a free-form string with no checks, so tests on it must match the stored
            ' text exactly.
            m_Activ_YN = Value
        End Set
    End Property

    Public Property Source_Accounting_Account_ID() As Nullable(Of Decimal)
        Get
            Return m_Source_Accounting_Account_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Source_Accounting_Account_ID = Value
        End Set
    End Property

    Public Property Dest_Accounting_Account_ID() As Nullable(Of Decimal)
        Get
            Return m_Dest_Accounting_Account_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Dest_Accounting_Account_ID = Value
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Vendor_ID = Value
        End Set
    End Property


    ''' <summary>
    ''' This field is set once the object is retrieved from the database.  It is initially set to the Mod_DT value
    ''' from the database and then should not be updated within the dto.  The data tier will evaluate this to detect
    ''' attempts by one user to update a record after another user has modified it.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            ' The setter has no guard, so the write-once rule is kept only by callers. Comparing
            ' this value to Mod_DT with = yields Nothing when either is Nothing, while
            ' Nullable.Equals treats two empty values as equal.
            m_OriginalMod_DT = Value
        End Set
    End Property

#End Region

End Class
