''' <summary>
''' Holds one store tax record as a serializable bag of values: bookkeeping flags and an identifier,
''' then tax code, description, rate, minimum taxable amount, store id and a change date. Each
''' property reads or writes only its own private field, with no validation, defaulting or
''' cross-field logic, so callers are responsible for consistency. Serializers that honour the
''' Serializable attribute, such as BinaryFormatter, store the private m_ fields rather than the
''' properties, so renaming or retyping a field changes the serialized shape.
''' </summary>
<Serializable()>
Public Class dtoTaxStore

#Region "New DtoGUID Member"
    ''' <summary>
    ''' The class never generates this identifier; a caller must assign one if instances are to be
    ''' told apart.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent flags, and no setter here touches them,
    ''' so changing TAX_RATE does not mark HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Nullable, so an unset id (Nothing) stays distinct from an id of 0.
    ''' </summary>
    Private m_TAX_ID As Nullable(Of Decimal)
    Public Property TAX_ID() As Nullable(Of Decimal)
        Get
            Return m_TAX_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_TAX_ID = Value
        End Set
    End Property
    Private m_TAX_CODE As String
    Public Property TAX_CODE() As String
        Get
            Return m_TAX_CODE
        End Get
        Set(ByVal Value As String)
            m_TAX_CODE = Value
        End Set
    End Property
    Private m_DESCRIPTION As String
    Public Property DESCRIPTION() As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(ByVal Value As String)
            m_DESCRIPTION = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores any value unchanged, including negative ones or Nothing.
    ''' </summary>
    Private m_TAX_RATE As Nullable(Of Decimal)
    Public Property TAX_RATE() As Nullable(Of Decimal)
        Get
            Return m_TAX_RATE
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_TAX_RATE = Value
        End Set
    End Property
    Private m_Min_Taxable_NR As Nullable(Of Decimal)
    Public Property Min_Taxable_NR() As Nullable(Of Decimal)
        Get
            Return m_Min_Taxable_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Min_Taxable_NR = Value
        End Set
    End Property
    Private m_Store_ID As Nullable(Of Decimal)
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Store_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' This is the only date on this type; it has no Mod_DT or OriginalMod_DT pair.
    ''' </summary>
    Private m_change_dt As Nullable(Of Date)
    Public Property change_dt() As Nullable(Of Date)
        Get
            Return m_change_dt
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_change_dt = Value
        End Set
    End Property
End Class
