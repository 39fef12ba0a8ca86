''' <summary>
''' Holds a Loc_Bin_ID with its Bin_Name, a bin type code and type name, and create and modify
''' stamps, as read-write properties each over one private field. Ref_Bin_Type_CD and Bin_Type_Name
''' are stored separately, so the class neither looks up the name from the code nor keeps the two
''' matched.
''' </summary>
<Serializable()> _
Public Class dtoV_RefLocBin


#Region " Private Fields "

    ''' <summary>
    ''' The bookkeeping flags start as False, and only outside assignment changes them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' An unset Loc_Bin_ID stays Nothing. Reading .Value before it is set throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Loc_Bin_ID As Decimal?
    ''' <summary>
    ''' Bin_Name is not checked for being empty or unique, so two instances can carry the same name.
    ''' </summary>
    Private m_Bin_Name As String
    Private m_Creat_BY As String
    ''' <summary>
    ''' Creat_DT and Mod_DT are independent: neither is stamped automatically, and their order is
    ''' not checked.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    ''' <summary>
    ''' Activ_YN is a String, so any text can be stored; the class limits it to no set of values.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Ref_Bin_Type_CD As String
    Private m_Bin_Type_Name As String
    ''' <summary>
    ''' OriginalMod_DT is kept beside Mod_DT with no link, so updating Mod_DT leaves it as it was.
    ''' </summary>
    Private m_OriginalMod_DT As DateTime?

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Loc_Bin_ID() As Decimal?
        Get
            Return m_Loc_Bin_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Loc_Bin_ID = value
        End Set
    End Property

    Public Property Bin_Name() As String
        Get
            Return m_Bin_Name
        End Get
        Set(ByVal value As String)
            m_Bin_Name = value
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

    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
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

    Public Property Ref_Bin_Type_CD() As String
        Get
            Return m_Ref_Bin_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Bin_Type_CD = value
        End Set
    End Property

    Public Property Bin_Type_Name() As String
        Get
            Return m_Bin_Type_Name
        End Get
        Set(ByVal value As String)
            m_Bin_Type_Name = value
        End Set
    End Property

    Public Property OriginalMod_DT() As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
