''' <summary>
''' Holds a narrower set of punch values than dtoV_PunchAuditReport as read-write properties over
''' private fields. Every column the two classes share has the same property name and type, so
''' values can be assigned across one to one. No property validates or derives anything, and the
''' class is marked for formatter serialization of all its private fields.
''' </summary>
<Serializable()> _
Public Class dtoV_PunchesListReport


#Region " Private Fields "

    ''' <summary>
    ''' The bookkeeping flags start as False and stay False unless a caller sets them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Private m_Punch_DT As DateTime?
    Private m_userid As Decimal?
    Private m_UserNum As String
    Private m_UserName As String
    Private m_Name As String
    Private m_Ref_Punch_CD As String
    Private m_Ref_Punch_Type_CD As String
    Private m_Ref_Punch_Type_Name_TX As String
    ''' <summary>
    ''' The field order here differs from the audit class. Property access is by name, so the order
    ''' has no effect on assignment between the two classes.
    ''' </summary>
    Private m_Punch_ID As Decimal?
    ''' <summary>
    ''' Mod_DT and OriginalMod_DT both start as Nothing, and neither setter touches the other.
    ''' </summary>
    Private m_Mod_DT As DateTime?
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

    ''' <summary>
    ''' Setting any data property leaves HasChanges unchanged; only an explicit assignment moves it.
    ''' </summary>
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

    Public Property Punch_DT() As DateTime?
        Get
            Return m_Punch_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Punch_DT = value
        End Set
    End Property

    Public Property userid() As Decimal?
        Get
            Return m_userid
        End Get
        Set(ByVal value As Decimal?)
            m_userid = value
        End Set
    End Property

    Public Property UserNum() As String
        Get
            Return m_UserNum
        End Get
        Set(ByVal value As String)
            m_UserNum = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal value As String)
            m_UserName = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Public Property Ref_Punch_CD() As String
        Get
            Return m_Ref_Punch_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Punch_CD = value
        End Set
    End Property

    Public Property Ref_Punch_Type_CD() As String
        Get
            Return m_Ref_Punch_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Punch_Type_CD = value
        End Set
    End Property

    Public Property Ref_Punch_Type_Name_TX() As String
        Get
            Return m_Ref_Punch_Type_Name_TX
        End Get
        Set(ByVal value As String)
            m_Ref_Punch_Type_Name_TX = value
        End Set
    End Property

    Public Property Punch_ID() As Decimal?
        Get
            Return m_Punch_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Punch_ID = value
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
