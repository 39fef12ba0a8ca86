''' <summary>
''' Carries one accounting department record as plain data: an ID, name and list text, creation and
''' modification stamps, an active flag, and four tracking members (DtoGUID, IsInserted, HasChanges,
''' IsDeleted). Every property is a direct get/set over its own private field, with no validation,
''' defaulting or cross-field logic, so values leave exactly as the caller stored them. The class
''' never assigns the tracking members itself. Because of the Serializable attribute, all private
''' fields, the tracking flags and OriginalMod_DT included, are written out and restored together.
''' </summary>
<Serializable()>
Public Class dtoAccountingDept

#Region " Class Members "

    ''' <summary>
    ''' Nullable, so a new instance has no ID: HasValue is False until something is assigned, while
    ''' assigning 0D gives HasValue True with value 0, so "unset" and "zero" stay distinguishable.
    ''' </summary>
    Private m_Accounting_Dept_ID As Nullable(Of Decimal)
    Private m_Accounting_Dept_Name_TX As String
    Private m_Accounting_List_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Plain String with no check on content; Nothing, an empty string or any other text is stored
    ''' exactly as given.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Kept apart from Mod_DT: assigning either one never changes the other, so callers that need
    ''' both values must set both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Starts False and stays False when data properties change, since no setter in this class
    ''' touches it; callers set it themselves.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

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

    Public Property Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Accounting_Dept_Name_TX() As String
        Get
            Return m_Accounting_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Accounting_Dept_Name_TX = value
        End Set
    End Property

    Public Property Accounting_List_TX() As String
        Get
            Return m_Accounting_List_TX
        End Get
        Set(ByVal value As String)
            m_Accounting_List_TX = value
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

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
