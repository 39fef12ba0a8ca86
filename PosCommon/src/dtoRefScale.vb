'---------------------------------------------------------------------------------------
' Module    : dtoRefScale
' DateTime  : 6/26/2006 11:18
' Purpose   : DTO that represents ref_scale table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_scale table in DB
''' </summary>
''' <history>
'''   6/26/2006 - Created
'''   6/26/2006 - Added Default_Port_TX
''' 	7/9/2008 - Added OriginalMod_DT field
''' </history>
<Serializable()> _
Public Class dtoRefScale

    ''' <summary>
    ''' Code value for the row, stored as any string and Nothing until set. The Serializable
    ''' attribute means every private field, including the state flags and DtoGUID, is carried in a
    ''' serialized instance.
    ''' </summary>
    Private m_Ref_Scale_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Port text is kept verbatim. This class does not check that it names an existing port or has
    ''' any format.
    ''' </summary>
    Private m_Default_Port_TX As String
    ''' <summary>
    ''' Nullable dates start without a value. .Value throws InvalidOperationException in that state,
    ''' so check HasValue before reading.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    ''' <summary>
    ''' Free-text flag with no Y/N enforcement.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nullable Decimal with no range check. Zero, negatives and fractional values are stored
    ''' unchanged, and this class applies no length limit to Name_TX or any other field from it.
    ''' </summary>
    Private m_Description_Char_Length_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Independent of m_Mod_DT. No member copies one to the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The empty body leaves DtoGUID as Guid.Empty, the flags False and the reference fields
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        'default constructor
    End Sub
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
    ''' The three state flags have no interlocks, so IsInserted, HasChanges and IsDeleted can take
    ''' any combination.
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
    ''' No data setter raises this flag. It reflects only what callers assign.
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

    Public Property Ref_Scale_CD() As String
        Get
            Return m_Ref_Scale_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Scale_CD = value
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
    Public Property Default_Port_TX() As String
        Get
            Return m_Default_Port_TX
        End Get
        Set(ByVal value As String)
            m_Default_Port_TX = value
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
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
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
    ''' <summary>
    ''' The getter returns the stored Nullable as is, so callers check HasValue before using the
    ''' number.
    ''' </summary>
    Public Property Description_Char_Length_NR() As Nullable(Of Decimal)
        Get
            Return m_Description_Char_Length_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Description_Char_Length_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Stays as last assigned. Setting Mod_DT does not change it.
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
