'---------------------------------------------------------------------------------------
' Module    : dtoRefReceiveSts
' DateTime  : 6/22/2006 14:18
' Purpose   : DTO that represents ref_receive_sts table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_receive_sts table in DB
''' </summary>
''' <history>
''' 	6/22/2006	Created
'''  07/09/2008 - Added OriginalMod_DT field 
''' </history>
<Serializable()> _
Public Class dtoRefReceiveSts

    ''' <summary>
    ''' Code value for the row, stored as any string. It is Nothing on a new instance. The
    ''' Serializable attribute makes every private field, including the flags and DtoGUID, part of a
    ''' serialized instance.
    ''' </summary>
    Private m_Ref_Receive_Sts_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' The nullable dates begin without a value. Calling .Value before assignment throws
    ''' InvalidOperationException, so HasValue is checked first.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' String rather than Boolean, so any text or Nothing is kept with no Y/N check.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Independent of m_Mod_DT. No member here copies between the two.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Nothing is initialised, so DtoGUID is Guid.Empty, the three flags are False and the
    ''' reference fields are Nothing.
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
    ''' The three state flags carry no cross-checks, so any combination of True and False can be
    ''' set.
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
    ''' No property setter in this class sets this flag. It changes only when a caller assigns it.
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

    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Receive_Sts_CD = value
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
    ''' <summary>
    ''' Assigning Mod_DT does not affect this value, and assigning this does not affect Mod_DT.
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
