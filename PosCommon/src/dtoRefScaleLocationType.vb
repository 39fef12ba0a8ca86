'---------------------------------------------------------------------------------------
' Module    : dtoRefScaleLocationType
' DateTime  : 6/26/2006 11:39
' Purpose   : DTO that represents ref_scale_location_type table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_scale_location_type table in DB
''' </summary>
''' <history>
''' 	6/26/2006	Created
''' 	7/9/2008 - Added OriginalMod_DT field
''' </history>
<Serializable()> _
Public Class dtoRefScaleLocationType

    ''' <summary>
    ''' Code value for the location type, stored as any string and Nothing until set. Under
    ''' Serializable, this and every other private field, flags and DtoGUID included, are serialized
    ''' with the instance.
    ''' </summary>
    Private m_Scale_Location_Type_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Nullable date that starts without a value. Calling .Value in that state throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Held as a String, so any text or Nothing is accepted with no Y/N check.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Independent of m_Mod_DT. No member links the two.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Fields keep type defaults: Nothing for strings, no value for nullables, False for flags and
    ''' Guid.Empty for DtoGUID.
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
    ''' IsInserted, HasChanges and IsDeleted are unrelated Booleans. Nothing here stops
    ''' contradictory combinations.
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
    ''' No data setter raises this flag. Callers assign it themselves after edits.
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

    Public Property Scale_Location_Type_CD() As String
        Get
            Return m_Scale_Location_Type_CD
        End Get
        Set(ByVal value As String)
            m_Scale_Location_Type_CD = value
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
    ''' Returns the last assigned value. Changing Mod_DT leaves it as it was.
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
