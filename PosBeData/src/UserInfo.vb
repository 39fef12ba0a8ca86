' Holds one user's identity, contact, security group, remote flag, store and warehouse values as
' plain get/set properties with no validation. Option Strict On keeps every assignment to these
' typed properties free of implicit narrowing.
Option Strict On
Public Class UserInfo
    ''' <summary>
    ''' Starts at -1 rather than 0, so an instance whose id was never set reads -1. The other
    ''' Decimal fields start at 0.
    ''' </summary>
    Private m_UserId As Decimal = -1
    Public Property UserId() As Decimal
        Get
            Return Me.m_UserId
        End Get
        Set(ByVal Value As Decimal)
            Me.m_UserId = value
        End Set
    End Property
    Private m_Name As String
    Public Property Name() As String
        Get
            Return Me.m_Name
        End Get
        Set(ByVal Value As String)
            Me.m_Name = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable, so a user with no group (Nothing) stays distinct from a group value of 0.
    ''' </summary>
    Private m_POS_Security_GP As Decimal?
    Public Property POS_Security_GP() As Decimal?
        Get
            Return Me.m_POS_Security_GP
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_POS_Security_GP = value
        End Set
    End Property
    Private m_UserName As String
    Public Property UserName() As String
        Get
            Return Me.m_UserName
        End Get
        Set(ByVal Value As String)
            Me.m_UserName = value
        End Set
    End Property
    Private m_Email_TX As String
    Public Property Email_TX() As String
        Get
            Return Me.m_Email_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Email_TX = value
        End Set
    End Property
    Private m_UserNum As Decimal
    Public Property UserNum() As Decimal
        Get
            Return Me.m_UserNum
        End Get
        Set(ByVal Value As Decimal)
            Me.m_UserNum = value
        End Set
    End Property
    ''' <summary>
    ''' The flag is free text. This class accepts any string, including Nothing, and does not
    ''' restrict it to a Y or N value.
    ''' </summary>
    Private m_RemoteMobileOrCloudUser_YN As String
    Public Property RemoteMobileOrCloudUser_YN() As String
        Get
            Return Me.m_RemoteMobileOrCloudUser_YN
        End Get
        Set(ByVal Value As String)
            Me.m_RemoteMobileOrCloudUser_YN = value
        End Set
    End Property
    Private m_Store_ID As Decimal
    Public Property Store_ID() As Decimal
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As Decimal)
            Me.m_Store_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Like Store_ID, this defaults to 0 until it is assigned.
    ''' </summary>
    Private m_Warehouse_ID As Decimal
    Public Property Warehouse_ID() As Decimal
        Get
            Return Me.m_Warehouse_ID
        End Get
        Set(ByVal Value As Decimal)
            Me.m_Warehouse_ID = value
        End Set
    End Property
End Class
