' Holds one name/value setting, optionally scoped by store id and register number, with a change
' date and an ENCRYPT_YN flag. Properties pass values through unchanged, so VALUE is stored
' exactly as given whatever ENCRYPT_YN holds; no encryption or decryption happens in this class.
' Tracking flags and DtoGUID are carried beside the data and set only by callers.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosSetting
    Private m_SETTING_ID As Decimal?
    Private m_NAME As String
    ''' <summary>
    ''' VALUE is a String for every setting, so numeric or date settings must be parsed by the
    ''' caller; Option Strict On blocks implicit conversion from String.
    ''' </summary>
    Private m_VALUE As String
    ''' <summary>
    ''' STORE_ID and REG_NO_NR are both nullable, so a setting can carry neither, one or both; the
    ''' class applies no precedence between them.
    ''' </summary>
    Private m_STORE_ID As Decimal?
    Private m_CHANGE_DT As Date?
    Private m_REG_NO_NR As Decimal?
    Private m_ENCRYPT_YN As String

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property SETTING_ID As Decimal?
        Get
            Return m_SETTING_ID
        End Get
        Set(value As Decimal?)
            m_SETTING_ID = value
        End Set
    End Property

    ''' <summary>
    ''' No uniqueness of NAME is checked here; two instances may hold the same name.
    ''' </summary>
    Public Property NAME As String
        Get
            Return m_NAME
        End Get
        Set(value As String)
            m_NAME = value
        End Set
    End Property

    ''' <summary>
    ''' VB names ignore case, so inside this setter value is the parameter, not the property VALUE;
    ''' renaming either one needs care.
    ''' </summary>
    Public Property VALUE As String
        Get
            Return m_VALUE
        End Get
        Set(value As String)
            m_VALUE = value
        End Set
    End Property

    Public Property STORE_ID As Decimal?
        Get
            Return m_STORE_ID
        End Get
        Set(value As Decimal?)
            m_STORE_ID = value
        End Set
    End Property

    Public Property CHANGE_DT As Date?
        Get
            Return m_CHANGE_DT
        End Get
        Set(value As Date?)
            m_CHANGE_DT = value
        End Set
    End Property

    Public Property REG_NO_NR As Decimal?
        Get
            Return m_REG_NO_NR
        End Get
        Set(value As Decimal?)
            m_REG_NO_NR = value
        End Set
    End Property

    Public Property ENCRYPT_YN As String
        Get
            Return m_ENCRYPT_YN
        End Get
        Set(value As String)
            m_ENCRYPT_YN = value
        End Set
    End Property
End Class
