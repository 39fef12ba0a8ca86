''' <summary>
''' Carries one batch row with two totals, a date and a completion marker, plus a caller-assigned
''' Guid and three status flags. Each property is a plain pass-through to its field. Its columns
''' match the first fourteen of the deposit batch class, but the two share no base type, so one
''' cannot be passed where the other is expected, and a change to one class does not reach the
''' other. No setter validates or relates values, and none sets HasChanges. Serializable field-based
''' serialization writes every private field.
''' </summary>
<Serializable()>
Public Class dtoRegBalBatchSettle

    ''' <summary>
    ''' Nullable; an unassigned key reads as Nothing, and .Value then throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Reg_Bal_Batch_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept as given; nothing here compares it with m_Batch_Total_NR or derives one total from the
    ''' other.
    ''' </summary>
    Private m_Proc_Total_NR As Nullable(Of Decimal)
    Private m_Reg_Bal_Batch_Setup_ID As Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Independent of m_Proc_Total_NR: either can be Nothing while the other holds a value.
    ''' </summary>
    Private m_Batch_Total_NR As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Url_TX As String
    ''' <summary>
    ''' Decimal, so fractional values are kept; the class does not enforce ordering or uniqueness.
    ''' </summary>
    Private m_Order_NR As Nullable(Of Decimal)
    Private m_Desc_TX As String
    ''' <summary>
    ''' Includes a time of day, which the setter keeps, so dates compared by callers match only when
    ''' the times match too.
    ''' </summary>
    Private m_Batch_Dt As Nullable(Of Date)
    ''' <summary>
    ''' Free text with no fixed values, and changing it has no effect on the status flags.
    ''' </summary>
    Private m_Completed_YN As String
    ''' <summary>
    ''' Never filled from m_Mod_DT here; callers assign both dates themselves.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Holds only a caller-assigned value; nothing in the class generates it.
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
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    ''' <summary>
    ''' No column setter sets this flag, so updating a total or Completed_YN leaves it unchanged.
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
            ' Stored exactly as passed, including Nothing, with no range check.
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
