''' <summary>
''' Binary serialization of a Serializable class writes its private fields by name. Renaming or
''' retyping an m_ field can stop data written under the old layout from reading back.
''' </summary>
<Serializable()> _
Public Class dtoV_WebVariants

#Region " Instance Data "

    ''' <summary>
    ''' The IDs are Nullable so an unset value stays Nothing instead of reading as 0. Check HasValue
    ''' before reading .Value, which throws when the value is empty.
    ''' </summary>
    Private m_Web_Variant_ID As Nullable(Of Decimal)
    Private m_UPC_TX As String
    Private m_Web_Variant_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Parent_Name_TX As String
    ''' <summary>
    ''' Each Ref_..._Type_CD is set separately from its option text. Nothing here requires a type
    ''' code when an option text is present, or an option text when a type code is present.
    ''' </summary>
    Private m_Ref_Variant_Type_CD As String
    Private m_Web_Variant_Image_ID As Nullable(Of Decimal)
    Private m_Web_Variant_Option_TX As String
    Private m_Web_Variant_Order_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Activ_YN is a String, not a Boolean. Any text, including Nothing, is accepted without a
    ''' check.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Parent and child item IDs are separate setters. Nothing here stops them from holding the
    ''' same value, or one from being set without the other.
    ''' </summary>
    Private m_Web_Variant_Child_Item_ID As Nullable(Of Decimal)
    Private m_Child_Name_TX As String
    Private m_Ref_Variant_Option2_Type_CD As String
    Private m_Web_Variant_Option2_TX As String
    Private m_Ref_Variant_Option3_Type_CD As String
    Private m_Web_Variant_Option3_TX As String
    Private m_Web_Variant_Link_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from Mod_DT. No setter copies one into the other, so the caller fills both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Nothing in this class assigns DtoGUID; the caller sets it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three tracking flags start False and are plain setters. Assigning a data property never
    ''' raises HasChanges, and setting one flag does not clear the others.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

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

    Public Property Web_Variant_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Variant_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Variant_ID = value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Web_Variant_Parent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Variant_Parent_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Variant_Parent_Item_ID = value
        End Set
    End Property

    Public Property Parent_Name_TX() As String
        Get
            Return m_Parent_Name_TX
        End Get
        Set(value As String)
            m_Parent_Name_TX = value
        End Set
    End Property

    Public Property Ref_Variant_Type_CD() As String
        Get
            Return m_Ref_Variant_Type_CD
        End Get
        Set(value As String)
            m_Ref_Variant_Type_CD = value
        End Set
    End Property

    Public Property Web_Variant_Image_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Variant_Image_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Variant_Image_ID = value
        End Set
    End Property

    Public Property Web_Variant_Option_TX() As String
        Get
            Return m_Web_Variant_Option_TX
        End Get
        Set(value As String)
            m_Web_Variant_Option_TX = value
        End Set
    End Property

    Public Property Web_Variant_Order_NR() As Nullable(Of Decimal)
        Get
            Return m_Web_Variant_Order_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Variant_Order_NR = value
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Web_Variant_Child_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Variant_Child_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Variant_Child_Item_ID = value
        End Set
    End Property

    Public Property Child_Name_TX() As String
        Get
            Return m_Child_Name_TX
        End Get
        Set(value As String)
            m_Child_Name_TX = value
        End Set
    End Property

    Public Property Ref_Variant_Option2_Type_CD() As String
        Get
            Return m_Ref_Variant_Option2_Type_CD
        End Get
        Set(value As String)
            m_Ref_Variant_Option2_Type_CD = value
        End Set
    End Property

    Public Property Web_Variant_Option2_TX() As String
        Get
            Return m_Web_Variant_Option2_TX
        End Get
        Set(value As String)
            m_Web_Variant_Option2_TX = value
        End Set
    End Property

    Public Property Ref_Variant_Option3_Type_CD() As String
        Get
            Return m_Ref_Variant_Option3_Type_CD
        End Get
        Set(value As String)
            m_Ref_Variant_Option3_Type_CD = value
        End Set
    End Property

    Public Property Web_Variant_Option3_TX() As String
        Get
            Return m_Web_Variant_Option3_TX
        End Get
        Set(value As String)
            m_Web_Variant_Option3_TX = value
        End Set
    End Property

    Public Property Web_Variant_Link_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Variant_Link_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Web_Variant_Link_ID = value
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
