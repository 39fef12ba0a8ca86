Option Strict Off
Imports GalriVik

''' <summary>
''' Record of one automatic-login entry for a user. Serializable writes every private field, so
''' field names and types form the stored layout.
''' </summary>
<System.Serializable()>
Public Class dtoV_UserAutoAuth

    ''' <summary>
    ''' This entry's own key, separate from UserId; nothing in this class ties one entry to exactly
    ''' one user.
    ''' </summary>
    Private m_User_Auto_Auth_Id As Nullable(Of Decimal)

    ''' <summary>
    ''' A plain value; nothing here checks that it matches an existing dtoV_User record.
    ''' </summary>
    Private m_UserId As Nullable(Of Decimal)

    ''' <summary>
    ''' Stored as given with no salt field beside it, unlike dtoV_User, and nothing here computes or
    ''' compares it.
    ''' </summary>
    Private m_Hash_TX As String

    ''' <summary>
    ''' Windows_SID_TX and Machine_Name_TX are independent strings; nothing here checks that they
    ''' belong together or fills either in.
    ''' </summary>
    Private m_Windows_SID_TX As String

    Private m_Machine_Name_TX As String

    ''' <summary>
    ''' Not set on construction, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)

    Private m_Activ_YN As String

    ''' <summary>
    ''' Nothing here updates the last-fail fields when this date is set, or this date when they
    ''' are set; callers set each one themselves.
    ''' </summary>
    Private m_Last_Login_DT As Nullable(Of Date)

    Private m_Last_Fail_DT As Nullable(Of Date)

    ''' <summary>
    ''' The last-fail text fields are not cleared when Last_Login_DT is set, so they keep the
    ''' earlier failure's values until a caller overwrites them.
    ''' </summary>
    Private m_Last_Fail_Machine_Name_TX As String

    Private m_Last_Fail_Windows_Username_TX As String

    ''' <summary>
    ''' Never assigned in this class; callers must set it themselves.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    ''' <summary>
    ''' No setter here raises it, so a caller that edits the entry sets it itself.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' Setting it clears no field and leaves IsInserted and HasChanges as they were.
    ''' </summary>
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

    Public Property User_Auto_Auth_Id() As Nullable(Of Decimal)
        Get
            Return m_User_Auto_Auth_Id
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_User_Auto_Auth_Id = value
        End Set
    End Property

    Public Property UserId() As Nullable(Of Decimal)
        Get
            Return m_UserId
        End Get

        Set(ByVal value As Nullable(Of Decimal))
            m_UserId = value
        End Set
    End Property

    Public Property Hash_TX() As String
        Get
            Return m_Hash_TX
        End Get

        Set(ByVal value As String)
            m_Hash_TX = value
        End Set
    End Property

    Public Property Windows_SID_TX() As String
        Get
            Return m_Windows_SID_TX
        End Get

        Set(ByVal value As String)
            m_Windows_SID_TX = value
        End Set
    End Property

    Public Property Machine_Name_TX() As String
        Get
            Return m_Machine_Name_TX
        End Get

        Set(ByVal value As String)
            m_Machine_Name_TX = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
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
    ''' A test such as Last_Login_DT &gt; Last_Fail_DT gives Nothing when either date is Nothing,
    ''' and If treats that as False.
    ''' </summary>
    Public Property Last_Login_DT() As Nullable(Of Date)
        Get
            Return m_Last_Login_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Last_Login_DT = value
        End Set
    End Property

    Public Property Last_Fail_DT() As Nullable(Of Date)
        Get
            Return m_Last_Fail_DT
        End Get

        Set(ByVal value As Nullable(Of Date))
            m_Last_Fail_DT = value
        End Set
    End Property

    Public Property Last_Fail_Machine_Name_TX() As String
        Get
            Return m_Last_Fail_Machine_Name_TX
        End Get

        Set(ByVal value As String)
            m_Last_Fail_Machine_Name_TX = value
        End Set
    End Property

    Public Property Last_Fail_Windows_Username_TX() As String
        Get
            Return m_Last_Fail_Windows_Username_TX
        End Get

        Set(ByVal value As String)
            m_Last_Fail_Windows_Username_TX = value
        End Set
    End Property
End Class
