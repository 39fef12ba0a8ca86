''' <summary>
''' Carries one security-log row between layers as a serializable object: each private field sits
''' behind a get/set property that stores and returns the value with no checks, defaults or side
''' effects. The comments on the fields give the column type each one mirrors. Numeric columns
''' arrive as Nullable Decimal, dates as Nullable DateTime and text as String, so a database null
''' can be held as Nothing. The bookkeeping members DtoGUID, IsInserted, HasChanges and IsDeleted
''' sit beside the column data, and nothing in the class sets them, so callers must set them
''' themselves. Because no field is marked NonSerialized, the Serializable attribute lets the
''' runtime serialize every field, private ones included.
''' </summary>
<Serializable()>
Public Class dtoSecurityLog
    ''' <summary>
    ''' Identity of this instance, kept apart from the Security_Log_ID key. Nothing in this class
    ''' generates it, so it holds whatever a caller last assigned.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three state flags are independent Booleans that start False. Setting one never changes
    ''' another, so these properties accept any combination.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' number(15,0) columns are held as Nullable Decimal, which stores any 15-digit integer such as
    ''' 999999999999999 exactly and keeps Nothing for a null column.
    ''' </summary>
    Private m_Security_Log_ID As Nullable(Of Decimal) 'number(15,0)
    Private m_Store_ID As Nullable(Of Decimal) 'number(15,0)
    Private m_User_ID As Nullable(Of Decimal) 'number(15,0)
    ''' <summary>
    ''' The VARCHAR2 widths are not enforced here: a 41-character user name is stored as given, so
    ''' the length must be checked before the value reaches the column.
    ''' </summary>
    Private m_UserName_TX As String 'VARCHAR2(40)
    ''' <summary>
    ''' A DATE column maps to Nullable DateTime. A missing date reads back as Nothing with HasValue
    ''' False, not as some placeholder date.
    ''' </summary>
    Private m_Log_Date_Time_DT As Nullable(Of DateTime) 'DATE
    Private m_Event_TX As String 'VARCHAR2(255)
    Private m_Description_TX As String 'VARCHAR2(255)
    Private m_Result_TX As String 'VARCHAR2(20)
    Private m_Reg_NR As Nullable(Of Decimal) 'number(15,0)
    Private m_IP_Address_TX As String 'VARCHAR2(20)
    Private m_Cashier_Time_ID As Nullable(Of Decimal) 'number(15,0)
    Private m_Log_ID As Nullable(Of Decimal) 'number(15,0)
    Private m_Creat_DT As Nullable(Of DateTime) 'DATE
    Private m_Creat_BY As String 'VARCHAR2(10)
    Private m_Mod_DT As Nullable(Of DateTime) 'DATE
    Private m_Mod_BY As String 'VARCHAR2(10)
    Private m_Activ_YN As String 'VARCHAR2(1)
    ''' <summary>
    ''' Has no column comment and is stored separately from Mod_DT. Assigning Mod_DT leaves this
    ''' value as it was, so a caller that needs both must set both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Without an access modifier, a property in a class defaults to Public, so this and the column
    ''' properties below are as visible as the explicitly Public flags.
    ''' </summary>
    Property DtoGUID As Guid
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
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' None of the column setters in this class raise this flag. An edit made through them shows
    ''' here only if the caller also sets HasChanges to True.
    ''' </summary>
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
    ''' <summary>
    ''' Each column property below passes straight through to its field, so a read right after a
    ''' write returns exactly the value assigned, Nothing included.
    ''' </summary>
    Property Security_Log_ID() As Nullable(Of Decimal)
        Get
            Return m_Security_Log_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Security_Log_ID = value
            
        End Set
    End Property
    Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
            
        End Set
    End Property
    Property User_ID() As Nullable(Of Decimal)
        Get
            Return m_User_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_User_ID = value
           
        End Set
    End Property
    Property UserName_TX() As String
        Get
            Return m_UserName_TX
        End Get
        Set(ByVal value As String)
            m_UserName_TX = value
            
        End Set
    End Property
    ''' <summary>
    ''' Separate from Creat_DT and Mod_DT; setting this log time fills neither of them.
    ''' </summary>
    Property Log_Date_Time_DT() As Nullable(Of DateTime)
        Get
            Return m_Log_Date_Time_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Log_Date_Time_DT = value
            
        End Set
    End Property
    Property Event_TX() As String
        Get
            Return m_Event_TX
        End Get
        Set(ByVal value As String)
            m_Event_TX = value
            
        End Set
    End Property
    Property Description_TX() As String
        Get
            Return m_Description_TX
        End Get
        Set(ByVal value As String)
            m_Description_TX = value
            
        End Set
    End Property
    Property Result_TX() As String
        Get
            Return m_Result_TX
        End Get
        Set(ByVal value As String)
            m_Result_TX = value
           
        End Set
    End Property
    Property Reg_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_NR = value
            
        End Set
    End Property
    ''' <summary>
    ''' The column comment gives 20 characters, but the setter passes longer text through unchanged.
    ''' For example, a full-length IPv6 text form of 39 characters is stored as given.
    ''' </summary>
    Property IP_Address_TX() As String
        Get
            Return m_IP_Address_TX
        End Get
        Set(ByVal value As String)
            m_IP_Address_TX = value
           
        End Set
    End Property
    Property Cashier_Time_ID() As Nullable(Of Decimal)
        Get
            Return m_Cashier_Time_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cashier_Time_ID = value
            
        End Set
    End Property
    Property Log_ID() As Nullable(Of Decimal)
        Get
            Return m_Log_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Log_ID = value
            
        End Set
    End Property
    Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
           
        End Set
    End Property
    Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
          
        End Set
    End Property
    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are separate fields, so changing Mod_DT after an instance is
    ''' filled leaves OriginalMod_DT at its earlier value.
    ''' </summary>
    Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
           
        End Set
    End Property
    Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
            
        End Set
    End Property
    ''' <summary>
    ''' One-character column held as a String. The setter accepts Nothing, an empty string or longer
    ''' text, so the allowed letters are not checked here.
    ''' </summary>
    Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
           
        End Set
    End Property
    Public Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value

        End Set
    End Property
End Class
