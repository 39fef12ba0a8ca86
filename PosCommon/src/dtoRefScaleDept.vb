'---------------------------------------------------------------------------------------
' Module    : dtoRefScaleDept
' DateTime  : 6/30/2006 10:15
' Purpose   : DTO that represents ref_scale_dept table in DB
'
'v1.1.13.6  20250627   Added Ref_Scale_Dept_ID field
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_scale_dept table in DB
''' </summary>
''' <history>
''' 	6/30/2006	Reviewed, tweaked, commented
''' 	7/9/2008 - Added OriginalMod_DT field
''' </history>
<Serializable()> _
Public Class dtoRefScaleDept

    ''' <summary>
    ''' Numeric identifier held as Nullable Decimal with no range check. Zero, negatives or
    ''' fractions are kept as given, and Nothing means unassigned. Serializable makes every private
    ''' field, including the flags and DtoGUID, part of a serialized instance.
    ''' </summary>
    Private m_Ref_Scale_Dept_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' The nullable dates start without a value. Reading .Value before assignment throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Free-text flag with no Y/N validation.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Per-instance text flag. Nothing in this class keeps only one department marked as default
    ''' across instances.
    ''' </summary>
    Private m_Default_YN As String
    ''' <summary>
    ''' Separate from m_Mod_DT. Neither is set from the other here.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The empty body leaves strings Nothing, nullables empty, flags False and DtoGUID at
    ''' Guid.Empty.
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
    ''' The three state flags are independent. No setter clears or sets another, so any combination
    ''' is possible.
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
    ''' Assigning data properties never touches this flag. It holds only what callers set.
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

    ''' <summary>
    ''' Returns the stored Nullable unchanged, so callers test HasValue before using the number.
    ''' </summary>
    Public Property Ref_Scale_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Scale_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Scale_Dept_ID = value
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
    Public Property Default_YN() As String
        Get
            Return m_Default_YN
        End Get
        Set(ByVal value As String)
            m_Default_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Keeps its last assigned value. Setting Mod_DT does not alter it.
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
