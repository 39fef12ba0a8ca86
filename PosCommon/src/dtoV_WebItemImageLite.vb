''' <summary>
''' Same fields as dtoV_WebItemImage without Image_BT, so a serialized instance carries no image
''' bytes. The two field lists are kept in step by hand: a field added to one class is not added to
''' the other.
''' </summary>
<Serializable()> _
Public Class dtoV_WebItemImageLite

#Region "Variables Declaration"
    Private m_Item_Image_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Item_ID is held on its own, and nothing here ties it to Item_Path_TX or Name_TX, so a caller
    ''' can set any combination of the three.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Item_Path_TX As String
    ''' <summary>
    ''' Image_Web_Link_ID is text, while Item_Web_Link_ID is a number.
    ''' </summary>
    Private m_Image_Web_Link_ID As String
    Private m_Primary_YN As String
    Private m_Image_Dimensions_TX As String
    ''' <summary>
    ''' Image_FileSize_NR is whatever the caller sets. This class holds no image bytes, so nothing
    ''' checks the size against real data. Image_Dimensions_TX is free text with no parsed width or
    ''' height.
    ''' </summary>
    Private m_Image_FileSize_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Creat_DT, Creat_BY, Mod_BY and Mod_DT are plain fields. No setter fills in a time or a user,
    ''' so the caller must set them on every insert or update.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Activ_YN and Primary_YN accept any string, including Nothing. Nothing here limits their
    ''' values or keeps only one primary image per item.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Item_Web_Link_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Position_NR is stored as given. Nothing here checks its range or whether two images of one
    ''' item share the same position.
    ''' </summary>
    Private m_Position_NR As Nullable(Of Decimal)
    Private m_Alt_Text_TX As String
    ''' <summary>
    ''' OriginalMod_DT is separate from Mod_DT, and setting one never changes the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' No code in the class assigns DtoGUID. It keeps the default Guid until a caller sets one, so
    ''' two fresh instances compare equal on it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The state flags are independent, and none of the setters sets HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Properties"
    ''' <summary>
    ''' Every property is a plain get and set on its backing field, with no validation, conversion
    ''' or change tracking. Each Nullable and String property of a new instance returns Nothing
    ''' until it is set.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted can all be True at once. Code that reads them must
    ''' decide which one takes precedence.
    ''' </summary>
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
    ''' <summary>
    ''' With the Serializable attribute, a formatter that writes fields uses the private m_ names.
    ''' Renaming a field therefore changes the serialized form even when the property name stays the
    ''' same.
    ''' </summary>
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
    ''' <summary>
    ''' Only this setter writes OriginalMod_DT. No code here copies Mod_DT into it when an instance
    ''' is loaded or saved.
    ''' </summary>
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
