' Holds the user name, password, host and SID that OracleConn reads to build its connection. The
' password is kept as a SecureString.
Imports System.Security

Public Class ConnectionSettings
    Private m_Username As String
    ''' <summary>
    ''' Must be set before OracleConn reads these settings, because SecureStringToBSTR throws
    ''' ArgumentNullException on Nothing.
    ''' </summary>
    Private m_Password As SecureString
    Private m_Host As String
    Private m_Sid As String

    Public Property Username As String
        Get
            Return m_Username
        End Get
        Set(ByVal value As String)
            m_Username = value
        End Set
    End Property

    Public Property Password As SecureString
        Get
            Return m_Password
        End Get
        Set(ByVal value As SecureString)
            m_Password = value
        End Set
    End Property

    Public Property Host As String
        Get
            Return m_Host
        End Get
        Set(ByVal value As String)
            m_Host = value
        End Set
    End Property

    Public Property Sid As String
        Get
            Return m_Sid
        End Get
        Set(ByVal value As String)
            m_Sid = value
        End Set
    End Property
End Class
