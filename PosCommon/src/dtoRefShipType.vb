'---------------------------------------------------------------------------------------
' Module    : dtoRefShipType
' DateTime  : 6/22/2006 16:04
' Purpose   : DTO that represents ref_ship_type table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_ship_type table in DB
''' </summary>
''' <history>
''' 	06/22/2006	Created
'''     09/21/2006  Added Tracking_Url_TX
'''     09/21/2008  Added Web_Ship_CD
'''     11/06/2008  Added OriginalMod_DT property
''' </history>
<Serializable()> _
Public Class dtoRefShipType

    ''' <summary>
    ''' Code value for the ship type, accepted as any string and Nothing until set. Under
    ''' Serializable, every private field, including the flags and DtoGUID, is serialized with the
    ''' instance.
    ''' </summary>
    Private m_Ref_Ship_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Nullable dates start with no value. .Value throws InvalidOperationException until one is
    ''' assigned.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Free-text flag with no Y/N enforcement.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Kept verbatim. This class does not check that the text is a well-formed URL or contains any
    ''' placeholder.
    ''' </summary>
    Private m_Tracking_Url_TX As String
    ''' <summary>
    ''' Held separately from m_Ref_Ship_CD. Nothing here requires the two codes to match or to
    ''' differ.
    ''' </summary>
    Private m_Web_Ship_CD As String
    ''' <summary>
    ''' Independent of m_Mod_DT. No member copies between them.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Fields keep type defaults: Nothing strings, valueless nullables, False flags and Guid.Empty
    ''' for DtoGUID.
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
    ''' IsInserted, HasChanges and IsDeleted are independent. No setter stops contradictory
    ''' combinations.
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
    ''' Assigning data properties such as Tracking_Url_TX does not raise this flag. Callers set it
    ''' themselves.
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

    Public Property Ref_Ship_CD() As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Ship_CD = value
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
    ''' Returns the stored text unchanged. Nothing is trimmed or encoded on the way in or out.
    ''' </summary>
    Public Property Tracking_Url_TX() As String
        Get
            Return m_Tracking_Url_TX
        End Get
        Set(ByVal value As String)
            m_Tracking_Url_TX = value
        End Set
    End Property
    Public Property Web_Ship_CD() As String
        Get
            Return m_Web_Ship_CD
        End Get
        Set(ByVal value As String)
            m_Web_Ship_CD = value
        End Set
    End Property
    ''' <summary>
    ''' Holds its last assigned value. Assigning Mod_DT does not change it.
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
