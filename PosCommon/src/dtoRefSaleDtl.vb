'---------------------------------------------------------------------------------------
' Module    : dtoRefSaleDtl
' DateTime  : 6/23/2006 15:22
' Purpose   : DTO that represents ref_sale_dtl table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_sale_dtl table in DB
''' </summary>
''' <history>
''' 	6/23/2006	Created
''' 	6/25/2008	Added Accounting_Item_ID field
''' 	07/14/2008 - Added OriginalMod_DT field
''' </history>
<Serializable()> _
Public Class dtoRefSaleDtl

    ''' <summary>
    ''' Code value for the row, accepted as any string and Nothing until set. Being Serializable,
    ''' the class writes out this field and all other private fields, flags and DtoGUID included.
    ''' </summary>
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Nullable dates have no value on a new instance. Reading .Value then throws
    ''' InvalidOperationException, so HasValue is tested first.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Held as free text, not a Boolean. Nothing restricts it to particular letters.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nullable Decimal that accepts any value, including zero, negatives and fractions. Nothing
    ''' means the row has no value assigned.
    ''' </summary>
    Private m_Accounting_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Separate from m_Mod_DT. Neither is derived from the other in this class.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Leaves all fields at type defaults: Nothing strings, valueless nullables, False flags and
    ''' Guid.Empty for DtoGUID.
    ''' </summary>
    Public Sub New()
        'default constructor
    End Sub

    ''' <summary>
    ''' Unassigned by the constructor, so two fresh instances both report Guid.Empty until callers
    ''' set their own values.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are plain independent Booleans. Nothing here stops two
    ''' of them being True at once.
    ''' </summary>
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
    ''' <summary>
    ''' Editing any data property leaves this flag alone. Callers must set it themselves to record a
    ''' change.
    ''' </summary>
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

    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Sale_Dtl_CD = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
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
    Public Property Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Accounting_Item_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Holds whatever was last assigned. It is not refreshed when Mod_DT changes.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
