''' <summary>
''' Carries one row's values, identified by a Nullable register number and linked to other rows by
''' Nullable IDs, plus a caller-assigned Guid and three status flags. Each property reads or writes
''' its own field with nothing more. No setter checks that the IDs are present or consistent, and no
''' setter checks the address text or the Y/N-style strings. Column changes never set HasChanges.
''' The Serializable mark means field-based serializers write every private field, the flags and
''' Guid included.
''' </summary>
<Serializable()>
Public Class dtoReg

    ''' <summary>
    ''' Nullable, so an unassigned number reads as Nothing; test HasValue before .Value, which
    ''' throws InvalidOperationException otherwise.
    ''' </summary>
    Private m_Reg_No_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Independent of m_Reg_No_NR: either can be set or Nothing without affecting the other.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Plain text with no format check, so any string, Nothing included, is accepted and returned
    ''' unchanged.
    ''' </summary>
    Private m_IP_TX As String
    ''' <summary>
    ''' Nullable, so a row with no linked value carries Nothing here rather than a number.
    ''' </summary>
    Private m_Bill_Breakdown_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Any string is accepted; the class applies no meaning to the value.
    ''' </summary>
    Private m_Use_Default_Starting_Cash_YN As String
    ''' <summary>
    ''' Stored as given and not checked against m_Use_Default_Starting_Cash_YN or any other field.
    ''' </summary>
    Private m_Sales_Invoice_Reg_YN As String
    ''' <summary>
    ''' Never filled from m_Mod_DT by this class, so callers set both dates themselves.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Only the caller assigns this; nothing here generates it.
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
    ''' Independent of the key: setting it does not assign Reg_No_NR, and assigning the key does not
    ''' change it.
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

    ''' <summary>Gets or sets the Reg_No_NR.</summary>
    ''' <value>The Reg_No_NR.</value>
    Public Property [Reg_No_NR] As Nullable(Of Decimal)
        Get
            Return m_Reg_No_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Reg_No_NR = value
        End Set
    End Property
    ''' <summary>Gets or sets the Store_ID.</summary>
    ''' <value>The Store_ID.</value>
    Public Property [Store_ID] As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property
    ''' <summary>Gets or sets the IP_TX.</summary>
    ''' <value>The IP_TX.</value>
    Public Property [IP_TX] As String
        Get
            Return m_IP_TX
        End Get
        Set(value As String)
            ' Stored verbatim; no trimming or parsing is applied.
            m_IP_TX = value
        End Set
    End Property
    ''' <summary>Gets or sets the Bill_Breakdown_ID.</summary>
    ''' <value>The Bill_Breakdown_ID.</value>
    Public Property [Bill_Breakdown_ID] As Nullable(Of Decimal)
        Get
            Return m_Bill_Breakdown_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Bill_Breakdown_ID = value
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
    ''' <summary>Gets or sets the Activ_YN.</summary>
    ''' <value>The Activ_YN.</value>
    Public Property [Activ_YN] As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>Gets or sets the Use_Default_Starting_Cash_YN.</summary>
    ''' <value>The Use_Default_Starting_Cash_YN.</value>
    Public Property [Use_Default_Starting_Cash_YN] As String
        Get
            Return m_Use_Default_Starting_Cash_YN
        End Get
        Set(value As String)
            m_Use_Default_Starting_Cash_YN = value
        End Set
    End Property
    ''' <summary>Gets or sets the Sales_Invoice_Reg_YN.</summary>
    ''' <value>The Sales_Invoice_Reg_YN.</value>
    Public Property [Sales_Invoice_Reg_YN] As String
        Get
            Return m_Sales_Invoice_Reg_YN
        End Get
        Set(value As String)
            m_Sales_Invoice_Reg_YN = value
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
