''' <summary>
''' Carries one security-log entry together with the store and user columns shown beside it, as a
''' serializable object with no behaviour beyond storing values. Every property reads and writes a
''' single private field, so the entry's own user columns and the Users_ prefixed columns are kept
''' separately and never reconciled. Nullable decimals and dates keep absent columns as Nothing, and
''' the status flags and OriginalMod_DT are set and read only by outside code.
''' </summary>
<Serializable()>
Public Class dtoV_SecurityLog


#Region " Property Definitions "

    Private m_Security_Log_ID As Decimal?
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' User_ID and Users_UserID further down are independent nullable decimals; a row can hold a
    ''' value in one and Nothing in the other, and setting one never updates the other.
    ''' </summary>
    Private m_User_ID As Decimal?
    ''' <summary>
    ''' UserName_TX is held apart from Users_UserName_TX and Users_Name_TX; the three strings can
    ''' differ and the class does not choose between them.
    ''' </summary>
    Private m_UserName_TX As String
    ''' <summary>
    ''' Log_Date_Time_DT and Creat_DT are separate dates; neither is filled from the other.
    ''' </summary>
    Private m_Log_Date_Time_DT As Date?
    Private m_Event_TX As String
    Private m_Description_TX As String
    Private m_Result_TX As String
    ''' <summary>
    ''' A nullable decimal, so Nothing marks an entry with no register, distinct from a register
    ''' numbered 0.
    ''' </summary>
    Private m_Reg_NR As Decimal?
    ''' <summary>
    ''' Plain string with no format check; whatever text is assigned is stored and returned
    ''' unchanged.
    ''' </summary>
    Private m_IP_Address_TX As String
    Private m_Cashier_Time_ID As Decimal?
    ''' <summary>
    ''' Log_ID is a second id held apart from Security_Log_ID; the class does not relate the two.
    ''' </summary>
    Private m_Log_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' Store_Number_TX is a string, unlike the decimal Store_ID, so leading zeros and non-digit
    ''' characters are kept as given.
    ''' </summary>
    Private m_Store_Number_TX As String
    Private m_Users_UserID As Decimal?
    Private m_Users_Name_TX As String
    Private m_Users_UserName_TX As String
    ''' <summary>
    ''' Users_UserNum is a string while Users_UserID is a nullable decimal, so code matching users
    ''' must compare each one with its own type.
    ''' </summary>
    Private m_Users_UserNum As String

    Private m_OriginalMod_DT As Date?

#End Region

#Region " Support for Databinding and Dto Status "

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Returns the GUID of this Dto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Guid.Empty represents no Guid set.
    ''' All Dtos returned from Server have Guids.</remarks>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Status flags start False and change only through their setters; assigning a data property
    ''' does not set HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean = False
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean = False
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


#End Region

#Region " Property Get/Set Methods "

    Public Property Security_Log_ID() As Decimal?
        Get
            Return Me.m_Security_Log_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Security_Log_ID = Value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Store_ID = Value
        End Set
    End Property

    Public Property User_ID() As Decimal?
        Get
            Return Me.m_User_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_User_ID = Value
        End Set
    End Property

    Public Property UserName_TX() As String
        Get
            Return Me.m_UserName_TX
        End Get
        Set(ByVal Value As String)
            Me.m_UserName_TX = Value
        End Set
    End Property

    Public Property Log_Date_Time_DT() As Date?
        Get
            Return Me.m_Log_Date_Time_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Log_Date_Time_DT = Value
        End Set
    End Property

    Public Property Event_TX() As String
        Get
            Return Me.m_Event_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Event_TX = Value
        End Set
    End Property

    Public Property Description_TX() As String
        Get
            Return Me.m_Description_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Description_TX = Value
        End Set
    End Property

    Public Property Result_TX() As String
        Get
            Return Me.m_Result_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Result_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Setter accepts any decimal, including negatives and fractions, without range checks.
    ''' </summary>
    Public Property Reg_NR() As Decimal?
        Get
            Return Me.m_Reg_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Reg_NR = Value
        End Set
    End Property

    Public Property IP_Address_TX() As String
        Get
            Return Me.m_IP_Address_TX
        End Get
        Set(ByVal Value As String)
            Me.m_IP_Address_TX = Value
        End Set
    End Property

    Public Property Cashier_Time_ID() As Decimal?
        Get
            Return Me.m_Cashier_Time_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Cashier_Time_ID = Value
        End Set
    End Property

    Public Property Log_ID() As Decimal?
        Get
            Return Me.m_Log_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Log_ID = Value
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Creat_DT = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As Date?
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Mod_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    Public Property Store_Name_TX() As String
        Get
            Return Me.m_Store_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Store_Name_TX = Value
        End Set
    End Property

    Public Property Store_Number_TX() As String
        Get
            Return Me.m_Store_Number_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Store_Number_TX = Value
        End Set
    End Property

    Public Property Users_UserID() As Decimal?
        Get
            Return Me.m_Users_UserID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Users_UserID = Value
        End Set
    End Property

    Public Property Users_Name_TX() As String
        Get
            Return Me.m_Users_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Users_Name_TX = Value
        End Set
    End Property

    Public Property Users_UserName_TX() As String
        Get
            Return Me.m_Users_UserName_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Users_UserName_TX = Value
        End Set
    End Property

    Public Property Users_UserNum() As String
        Get
            Return Me.m_Users_UserNum
        End Get
        Set(ByVal Value As String)
            Me.m_Users_UserNum = Value
        End Set
    End Property

#Region " Original Values for Concurrency "
    ''' <summary>
    ''' Only stores and returns the value; nothing here copies Mod_DT into it or compares the two.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            m_OriginalMod_DT = Value
        End Set
    End Property
#End Region

#End Region

End Class
