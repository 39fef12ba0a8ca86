''' <summary>
''' Carries the values of one dtoManagerSession record as a serializable set of fields, each exposed
''' by a property that reads or writes it directly. No property validates, derives or cross-checks
''' anything, so the object accepts any combination of values in any order of calls. Beside columns
''' such as Login_DT and LogOut_DT, it holds Name, UserName and UserNum as separate text fields and
''' keeps an OriginalMod_DT apart from Mod_DT. It also carries the DtoGUID and the IsInserted,
''' HasChanges and IsDeleted flags, which only outside code sets or reads.
''' </summary>
<System.Serializable()>
Public Class dtoManagerSession

    ''' <summary>
    ''' Manager_Session_ID stays Nothing until a caller assigns it, which separates an object never
    ''' given a key from one whose key is 0.
    ''' </summary>
    Private m_Manager_Session_ID As Decimal?
    ''' <summary>
    ''' Store_ID and Emp_ID are bare Decimal? values, not object references, so nothing here checks
    ''' them against any other record.
    ''' </summary>
    Private m_Store_ID As Decimal?
    Private m_Emp_ID As Decimal?
    ''' <summary>
    ''' Login_DT and LogOut_DT are independent. Nothing checks that LogOut_DT falls after Login_DT,
    ''' and LogOut_DT stays Nothing until set.
    ''' </summary>
    Private m_Login_DT As DateTime?
    Private m_LogOut_DT As DateTime?
    ''' <summary>
    ''' Computer_Name_TX and IP_Address_TX are stored as given, with no format or length check.
    ''' </summary>
    Private m_Computer_Name_TX As String
    Private m_IP_Address_TX As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    ''' <summary>
    ''' Reading properties does not refresh Last_Query_DT; only an explicit set changes it.
    ''' </summary>
    Private m_Last_Query_DT As DateTime?
    Private m_Active_YN As String
    ''' <summary>
    ''' Session_Hash_TX and Session_Code_TX are plain strings stored as given; this class neither
    ''' computes nor compares them.
    ''' </summary>
    Private m_Session_Hash_TX As String
    Private m_Windows_User_TX As String
    Private m_Session_Code_TX As String
    ''' <summary>
    ''' Logout_Reason_TX is free text that does not depend on LogOut_DT; either one can be set
    ''' without the other.
    ''' </summary>
    Private m_Logout_Reason_TX As String
    Private m_Name As String
    Private m_UserName As String
    ''' <summary>
    ''' UserNum is kept as a String, so leading zeros and non-digit characters survive unchanged.
    ''' </summary>
    Private m_UserNum As String
    ''' <summary>
    ''' OriginalMod_DT is separate from m_Mod_DT, and nothing here copies one into the other.
    ''' Callers that need both must set each one explicitly.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' With the Serializable attribute, formatter-based serialization writes these private fields
    ''' by name; renaming or retyping any of them changes the serialized form.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No data setter raises m_HasChanges; callers that edit values must set it themselves.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' All fields start at their defaults: Nothing for nullable and String fields, False for the
    ''' three flags.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Manager_Session_ID As Decimal?
        Get
            Return m_Manager_Session_ID
        End Get
        Set(value As Decimal?)
            m_Manager_Session_ID = value
        End Set
    End Property


    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property


    Public Property Emp_ID As Decimal?
        Get
            Return m_Emp_ID
        End Get
        Set(value As Decimal?)
            m_Emp_ID = value
        End Set
    End Property


    Public Property Login_DT As Date?
        Get
            Return m_Login_DT
        End Get
        Set(value As Date?)
            m_Login_DT = value
        End Set
    End Property


    Public Property LogOut_DT As Date?
        Get
            Return m_LogOut_DT
        End Get
        Set(value As Date?)
            m_LogOut_DT = value
        End Set
    End Property


    Public Property Computer_Name_TX As String
        Get
            Return m_Computer_Name_TX
        End Get
        Set(value As String)
            m_Computer_Name_TX = value
        End Set
    End Property


    Public Property IP_Address_TX As String
        Get
            Return m_IP_Address_TX
        End Get
        Set(value As String)
            m_IP_Address_TX = value
        End Set
    End Property


    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property


    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property


    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property


    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property


    Public Property Last_Query_DT As Date?
        Get
            Return m_Last_Query_DT
        End Get
        Set(value As Date?)
            m_Last_Query_DT = value
        End Set
    End Property


    Public Property Active_YN As String
        Get
            Return m_Active_YN
        End Get
        Set(value As String)
            m_Active_YN = value
        End Set
    End Property


    Public Property Session_Hash_TX As String
        Get
            Return m_Session_Hash_TX
        End Get
        Set(value As String)
            m_Session_Hash_TX = value
        End Set
    End Property


    Public Property Windows_User_TX As String
        Get
            Return m_Windows_User_TX
        End Get
        Set(value As String)
            m_Windows_User_TX = value
        End Set
    End Property


    Public Property Session_Code_TX As String
        Get
            Return m_Session_Code_TX
        End Get
        Set(value As String)
            m_Session_Code_TX = value
        End Set
    End Property


    Public Property Logout_Reason_TX As String
        Get
            Return m_Logout_Reason_TX
        End Get
        Set(value As String)
            m_Logout_Reason_TX = value
        End Set
    End Property


    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
        End Set
    End Property


    Public Property UserName As String
        Get
            Return m_UserName
        End Get
        Set(value As String)
            m_UserName = value
        End Set
    End Property


    Public Property UserNum As String
        Get
            Return m_UserNum
        End Get
        Set(value As String)
            m_UserNum = value
        End Set
    End Property


    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
