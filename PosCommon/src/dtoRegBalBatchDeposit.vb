''' <summary>
''' Carries one batch row with two totals, a date, a completion marker, two account IDs and a vendor
''' ID, plus a caller-assigned Guid and three status flags. Each property passes straight through to
''' its private field. No setter computes, compares or checks anything, so the totals need not
''' agree, the two account IDs may be equal or Nothing, and Completed_YN has no effect on the status
''' flags. Setting a column never sets HasChanges. As a Serializable class, all its private fields
''' are written by field-based serializers.
''' </summary>
<Serializable()>
Public Class dtoRegBalBatchDeposit

    ''' <summary>
    ''' Nullable; an unassigned key reads as Nothing, and .Value then throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Reg_Bal_Batch_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Not derived from anything: for example, setting Proc_Total_NR to 100.50 and Batch_Total_NR
    ''' to 120 leaves both exactly as set, with no difference computed or stored.
    ''' </summary>
    Private m_Proc_Total_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Nullable and independent of m_Reg_Bal_Batch_ID; either can be set without the other.
    ''' </summary>
    Private m_Reg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Held separately from m_Proc_Total_NR and never compared with it here.
    ''' </summary>
    Private m_Batch_Total_NR As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Url_TX As String
    ''' <summary>
    ''' Decimal, so a value such as 2.5 is kept as is; nothing here limits it to whole or unique
    ''' numbers.
    ''' </summary>
    Private m_Order_NR As Nullable(Of Decimal)
    Private m_Desc_TX As String
    ''' <summary>
    ''' A Date carries a time of day as well, and the setter does not strip it, so two values on the
    ''' same day but at different times stay unequal.
    ''' </summary>
    Private m_Batch_Dt As Nullable(Of Date)
    ''' <summary>
    ''' Free text with no fixed values. Changing it leaves IsDeleted, HasChanges and IsInserted
    ''' untouched.
    ''' </summary>
    Private m_Completed_YN As String
    ''' <summary>
    ''' Not checked against m_Dest_Accounting_Account_ID, so both may hold the same number or both
    ''' be Nothing.
    ''' </summary>
    Private m_Source_Accounting_Account_ID As Nullable(Of Decimal)
    Private m_Dest_Accounting_Account_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nullable, so a batch with no linked vendor carries Nothing here.
    ''' </summary>
    Private m_Vendor_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Separate from m_Mod_DT and not filled from it by this class.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Only the caller assigns this; no value is generated here.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region "Data Transfer Object - Not DB generated do not over write"

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Set only by callers; assigning Reg_Bal_Batch_ID does not change it.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    ''' <summary>
    ''' Bookkeeping only; setting it clears no column and leaves Completed_YN as it was.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region "Column Mappings to Database Table"

    ''' <summary>Gets or sets the Reg_Bal_Batch_ID.</summary>
    ''' <value>The Reg_Bal_Batch_ID.</value>
    Public Property [Reg_Bal_Batch_ID] As Nullable(Of Decimal)
        Get
            Return m_Reg_Bal_Batch_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Reg_Bal_Batch_ID = value
        End Set
    End Property
    ''' <summary>Gets or sets the Proc_Total_NR.</summary>
    ''' <value>The Proc_Total_NR.</value>
    Public Property [Proc_Total_NR] As Nullable(Of Decimal)
        Get
            Return m_Proc_Total_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Proc_Total_NR = value
        End Set
    End Property
    ''' <summary>Gets or sets the Reg_Bal_Batch_Setup_ID.</summary>
    ''' <value>The Reg_Bal_Batch_Setup_ID.</value>
    Public Property [Reg_Bal_Batch_Setup_ID] As Nullable(Of Decimal)
        Get
            Return m_Reg_Bal_Batch_Setup_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Reg_Bal_Batch_Setup_ID = value
        End Set
    End Property
    ''' <summary>Gets or sets the Creat_BY.</summary>
    ''' <value>The Creat_BY.</value>
    Public Property [Creat_BY] As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    ''' <summary>Gets or sets the Creat_DT.</summary>
    ''' <value>The Creat_DT.</value>
    Public Property [Creat_DT] As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property
    ''' <summary>Gets or sets the Mod_BY.</summary>
    ''' <value>The Mod_BY.</value>
    Public Property [Mod_BY] As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    ''' <summary>Gets or sets the Mod_DT.</summary>
    ''' <value>The Mod_DT.</value>
    Public Property [Mod_DT] As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property
    ''' <summary>Gets or sets the Batch_Total_NR.</summary>
    ''' <value>The Batch_Total_NR.</value>
    Public Property [Batch_Total_NR] As Nullable(Of Decimal)
        Get
            Return m_Batch_Total_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Batch_Total_NR = value
        End Set
    End Property
    ''' <summary>Gets or sets the Name_TX.</summary>
    ''' <value>The Name_TX.</value>
    Public Property [Name_TX] As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
    ''' <summary>Gets or sets the Url_TX.</summary>
    ''' <value>The Url_TX.</value>
    Public Property [Url_TX] As String
        Get
            Return m_Url_TX
        End Get
        Set(value As String)
            ' Stored verbatim; no URL format check is made.
            m_Url_TX = value
        End Set
    End Property
    ''' <summary>Gets or sets the Order_NR.</summary>
    ''' <value>The Order_NR.</value>
    Public Property [Order_NR] As Nullable(Of Decimal)
        Get
            Return m_Order_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Order_NR = value
        End Set
    End Property
    ''' <summary>Gets or sets the Desc_TX.</summary>
    ''' <value>The Desc_TX.</value>
    Public Property [Desc_TX] As String
        Get
            Return m_Desc_TX
        End Get
        Set(value As String)
            m_Desc_TX = value
        End Set
    End Property
    ''' <summary>Gets or sets the Batch_Dt.</summary>
    ''' <value>The Batch_Dt.</value>
    Public Property [Batch_Dt] As Nullable(Of Date)
        Get
            Return m_Batch_Dt
        End Get
        Set(value As Nullable(Of Date))
            m_Batch_Dt = value
        End Set
    End Property
    ''' <summary>Gets or sets the Completed_YN.</summary>
    ''' <value>The Completed_YN.</value>
    Public Property [Completed_YN] As String
        Get
            Return m_Completed_YN
        End Get
        Set(value As String)
            m_Completed_YN = value
        End Set
    End Property
    ''' <summary>Gets or sets the Source_Accounting_Account_ID.</summary>
    ''' <value>The Source_Accounting_Account_ID.</value>
    Public Property [Source_Accounting_Account_ID] As Nullable(Of Decimal)
        Get
            Return m_Source_Accounting_Account_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Source_Accounting_Account_ID = value
        End Set
    End Property
    ''' <summary>Gets or sets the Dest_Accounting_Account_ID.</summary>
    ''' <value>The Dest_Accounting_Account_ID.</value>
    Public Property [Dest_Accounting_Account_ID] As Nullable(Of Decimal)
        Get
            Return m_Dest_Accounting_Account_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Dest_Accounting_Account_ID = value
        End Set
    End Property
    ''' <summary>Gets or sets the Vendor_ID.</summary>
    ''' <value>The Vendor_ID.</value>
    Public Property [Vendor_ID] As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property
    ''' <summary>Gets or sets the OriginalMod_DT.</summary>
    ''' <value>The OriginalMod_DT.</value>
    Public Property [OriginalMod_DT] As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
