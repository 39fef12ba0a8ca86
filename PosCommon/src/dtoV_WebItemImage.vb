''' <summary>
''' Holds one item image record with its stored bytes, file name and path, size and dimension text,
''' and web link keys. It also carries a primary flag, a position, alt text and create/modify
''' stamps. Every property is a direct get/set over its own private field, so none of these values
''' is derived from another. The flags and DtoGUID are caller-maintained. The Serializable attribute
''' means the runtime serializer copies every field, the image byte array included.
''' </summary>
<Serializable()> _
Public Class dtoV_WebItemImage

#Region "Variables Declaration"
    Private m_Item_Image_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Item_Path_TX As String
    ''' <summary>
    ''' Image_Web_Link_ID is text, while Item_Web_Link_ID is a nullable decimal, so the two link
    ''' keys are not interchangeable.
    ''' </summary>
    Private m_Image_Web_Link_ID As String
    ''' <summary>
    ''' Arrays are reference types, and neither accessor copies. The getter hands back the very
    ''' array the setter stored, so a caller that alters those bytes alters this object too.
    ''' Serializing the object writes out the full array.
    ''' </summary>
    Private m_Image_BT As Byte()
    ''' <summary>
    ''' The _YN strings are stored as given, with no check on their content, and are Nothing until
    ''' set.
    ''' </summary>
    Private m_Primary_YN As String
    Private m_Image_Dimensions_TX As String
    ''' <summary>
    ''' Image_FileSize_NR is not computed from Image_BT, so the two can disagree. For example, it
    ''' may stay at an earlier figure after Image_BT is replaced with a shorter array.
    ''' </summary>
    Private m_Image_FileSize_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_Item_Web_Link_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Position_NR is a nullable decimal with no range check, so ordering code must handle Nothing
    ''' and fractional values.
    ''' </summary>
    Private m_Position_NR As Nullable(Of Decimal)
    Private m_Alt_Text_TX As String
    ''' <summary>
    ''' OriginalMod_DT is a separate field from Mod_DT, and no setter links them. Changing Mod_DT
    ''' leaves OriginalMod_DT at whatever a caller last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' All three flags start False and are independent of each other and of every data field.
    ''' </summary>
    Private m_IsDeleted As Boolean

#End Region

#Region "Properties"
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    Public Property Item_Image_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_Image_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_Image_ID = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            Me.m_Name_TX = value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property
    Public Property Item_Path_TX() As String
        Get
            Return Me.m_Item_Path_TX
        End Get
        Set(value As String)
            Me.m_Item_Path_TX = value
        End Set
    End Property
    Public Property Image_Web_Link_ID() As String
        Get
            Return Me.m_Image_Web_Link_ID
        End Get
        Set(value As String)
            Me.m_Image_Web_Link_ID = value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts Nothing, after which the getter returns Nothing as well.
    ''' </summary>
    Public Property Image_BT() As Byte()
        Get
            Return Me.m_Image_BT
        End Get
        Set(value As Byte())
            Me.m_Image_BT = value
        End Set
    End Property
    Public Property Primary_YN() As String
        Get
            Return Me.m_Primary_YN
        End Get
        Set(value As String)
            Me.m_Primary_YN = value
        End Set
    End Property
    Public Property Image_Dimensions_TX() As String
        Get
            Return Me.m_Image_Dimensions_TX
        End Get
        Set(value As String)
            Me.m_Image_Dimensions_TX = value
        End Set
    End Property
    Public Property Image_FileSize_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Image_FileSize_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Image_FileSize_NR = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Mod_DT = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property
    Public Property Item_Web_Link_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_Web_Link_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_Web_Link_ID = value
        End Set
    End Property
    Public Property Position_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Position_NR
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Position_NR = value
        End Set
    End Property
    Public Property Alt_Text_TX() As String
        Get
            Return Me.m_Alt_Text_TX
        End Get
        Set(value As String)
            Me.m_Alt_Text_TX = value
        End Set
    End Property
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
