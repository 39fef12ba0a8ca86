''' <summary>
''' No field is marked NonSerialized, so API_Key_TX, API_Access_Token_TX and every other field go
''' into the serialized form.
''' </summary>
<Serializable()> _
Public Class dtoWebIntegration

#Region " Class Member Declarations "

    Private m_Web_Integration_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The API key and access token are plain strings held exactly as set. This class neither
    ''' encrypts nor masks them.
    ''' </summary>
    Private m_API_Key_TX As String
    Private m_Web_Type_CD As String
    Private m_URL_TX As String
    ''' <summary>
    ''' Use_Last_Sync_Date_YN and Send_Product_Exp_Dates_YN are strings, not Booleans. Any text,
    ''' including Nothing, is accepted.
    ''' </summary>
    Private m_Use_Last_Sync_Date_YN As String
    Private m_User_TX As String
    ''' <summary>
    ''' Web_Image_Max_Size_TX is text, not a number. This class does no parsing, so a reader must
    ''' convert it and handle a value that is not numeric.
    ''' </summary>
    Private m_Web_Image_Max_Size_TX As String
    Private m_Web_Image_Storage_Path_TX As String
    Private m_Web_Order_Prefix_TX As String
    ''' <summary>
    ''' Web_Store_ID and Store_ID are separate Nullable values. Nothing here relates one to the
    ''' other.
    ''' </summary>
    Private m_Web_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Web_Store_Status_Map_TX and Download_Order_Statuses_TX are single strings. This class does
    ''' not split them or check their format.
    ''' </summary>
    Private m_Web_Store_Status_Map_TX As String
    Private m_Sync_File_Export_Path_TX As String
    Private m_Activ_YN As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Download_Order_Statuses_TX As String
    Private m_Integration_Name_TX As String
    Private m_Send_Product_Exp_Dates_YN As String
    Private m_API_Access_Token_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' UserID is a Nullable Decimal, while User_TX, Creat_BY and Mod_BY are strings. Nothing here
    ''' links UserID to any of them.
    ''' </summary>
    Private m_UserID As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from Mod_DT. No setter copies one into the other, so the caller fills both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    '
    ' Persistence Status Instance Data
    '
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The flags start False and are plain setters. Setting one leaves the others unchanged, and
    ''' editing a property does not raise HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

    '
    ' Default Constructor
    '
    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

    Public Property Web_Integration_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Integration_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Integration_ID = value
        End Set
    End Property

    Public Property API_Key_TX() As String
        Get
            Return m_API_Key_TX
        End Get
        Set(value As String)
            m_API_Key_TX = value
        End Set
    End Property

    Public Property Web_Type_CD() As String
        Get
            Return m_Web_Type_CD
        End Get
        Set(value As String)
            m_Web_Type_CD = value
        End Set
    End Property

    Public Property URL_TX() As String
        Get
            Return m_URL_TX
        End Get
        Set(value As String)
            m_URL_TX = value
        End Set
    End Property

    Public Property Use_Last_Sync_Date_YN() As String
        Get
            Return m_Use_Last_Sync_Date_YN
        End Get
        Set(value As String)
            m_Use_Last_Sync_Date_YN = value
        End Set
    End Property

    Public Property User_TX() As String
        Get
            Return m_User_TX
        End Get
        Set(value As String)
            m_User_TX = value
        End Set
    End Property

    Public Property Web_Image_Max_Size_TX() As String
        Get
            Return m_Web_Image_Max_Size_TX
        End Get
        Set(value As String)
            m_Web_Image_Max_Size_TX = value
        End Set
    End Property

    Public Property Web_Image_Storage_Path_TX() As String
        Get
            Return m_Web_Image_Storage_Path_TX
        End Get
        Set(value As String)
            m_Web_Image_Storage_Path_TX = value
        End Set
    End Property

    Public Property Web_Order_Prefix_TX() As String
        Get
            Return m_Web_Order_Prefix_TX
        End Get
        Set(value As String)
            m_Web_Order_Prefix_TX = value
        End Set
    End Property

    Public Property Web_Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Store_ID = value
        End Set
    End Property

    Public Property Web_Store_Status_Map_TX() As String
        Get
            Return m_Web_Store_Status_Map_TX
        End Get
        Set(value As String)
            m_Web_Store_Status_Map_TX = value
        End Set
    End Property

    Public Property Sync_File_Export_Path_TX() As String
        Get
            Return m_Sync_File_Export_Path_TX
        End Get
        Set(value As String)
            m_Sync_File_Export_Path_TX = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Download_Order_Statuses_TX() As String
        Get
            Return m_Download_Order_Statuses_TX
        End Get
        Set(value As String)
            m_Download_Order_Statuses_TX = value
        End Set
    End Property

    Public Property Integration_Name_TX() As String
        Get
            Return m_Integration_Name_TX
        End Get
        Set(value As String)
            m_Integration_Name_TX = value
        End Set
    End Property

    Public Property Send_Product_Exp_Dates_YN() As String
        Get
            Return m_Send_Product_Exp_Dates_YN
        End Get
        Set(value As String)
            m_Send_Product_Exp_Dates_YN = value
        End Set
    End Property

    Public Property API_Access_Token_TX() As String
        Get
            Return m_API_Access_Token_TX
        End Get
        Set(value As String)
            m_API_Access_Token_TX = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property UserID() As Nullable(Of Decimal)
        Get
            Return m_UserID
        End Get
        Set(value As Nullable(Of Decimal))
            m_UserID = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
