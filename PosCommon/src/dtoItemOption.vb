''' <summary>
''' Holds one option row attached to an item: the option category and value with their display
''' names, the item it belongs to, an optional linked option item with its name and UPC, pricing and
''' quantity figures, several Y/N-style flags, audit stamps and the tracking flags. Each property is
''' a direct read and write of its backing field, with no validation, cross-field logic or change
''' tracking. Names travel alongside their IDs without any lookup, so a caller that changes an ID
''' must also set the matching name. The Serializable attribute lets runtime formatters copy every
''' private field, so field names and types define the serialized shape.
''' </summary>
<Serializable()> _
Public Class dtoItemOption

    ''' <summary>
    ''' Item_Options_ID is Nothing until assigned; the class never generates a value for it.
    ''' </summary>
    Private m_Item_Options_ID As Nullable(Of Decimal)
    Public Property Item_Options_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_Options_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_Options_ID = value
        End Set
    End Property

    Private m_Options_Category_ID As Nullable(Of Decimal)
    Public Property Options_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Options_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Options_Category_ID = value
        End Set
    End Property

    Private m_Options_Category_Name_TX As String
    Public Property Options_Category_Name_TX() As String
        Get
            Return m_Options_Category_Name_TX
        End Get
        Set(ByVal value As String)
            m_Options_Category_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Item_ID and Options_Item_ID are two independent nullable keys; this class does not require
    ''' either to be set or check that they differ.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Private m_Item_Name_TX As String
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Item_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Options_Value_ID, Options_Values_Name_TX and Options_Value_TX are three separate fields,
    ''' none derived from another, so each is filled or left Nothing on its own.
    ''' </summary>
    Private m_Options_Value_ID As Nullable(Of Decimal)
    Public Property Options_Value_ID() As Nullable(Of Decimal)
        Get
            Return m_Options_Value_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Options_Value_ID = value
        End Set
    End Property

    Private m_Options_Values_Name_TX As String
    Public Property Options_Values_Name_TX() As String
        Get
            Return m_Options_Values_Name_TX
        End Get
        Set(ByVal value As String)
            m_Options_Values_Name_TX = value
        End Set
    End Property

    Private m_Options_Value_TX As String
    Public Property Options_Value_TX() As String
        Get
            Return m_Options_Value_TX
        End Get
        Set(ByVal value As String)
            m_Options_Value_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Order_BY_NR is nullable, so a caller sorting on it has to decide where rows with Nothing go;
    ''' GetValueOrDefault() would place them with 0.
    ''' </summary>
    Private m_Order_BY_NR As Nullable(Of Decimal)
    Public Property Order_BY_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_BY_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Order_BY_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT and Mod_DT are nullable Date values that this class never stamps; they hold only
    ''' what the caller assigns.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_Store_ID As Nullable(Of Decimal)
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Default_YN, Required_YN, Multi_Select_YN and Show_On_POS_YN are strings rather than
    ''' Booleans, and none is checked, so any combination of them is stored as given.
    ''' </summary>
    Private m_Default_YN As String
    Public Property Default_YN() As String
        Get
            Return m_Default_YN
        End Get
        Set(ByVal value As String)
            m_Default_YN = value
        End Set
    End Property

    Private m_Required_YN As String
    Public Property Required_YN() As String
        Get
            Return m_Required_YN
        End Get
        Set(ByVal value As String)
            m_Required_YN = value
        End Set
    End Property

    Private m_Multi_Select_YN As String
    Public Property Multi_Select_YN() As String
        Get
            Return m_Multi_Select_YN
        End Get
        Set(ByVal value As String)
            m_Multi_Select_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Default_Qty_NR has no lower bound here; zero and negative quantities are stored unchanged.
    ''' </summary>
    Private m_Default_Qty_NR As Nullable(Of Decimal)
    Public Property Default_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Default_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Adjust_Price_NR is a Decimal, so an amount such as 0.10 is held exactly rather than rounded
    ''' as a binary floating type would round it, and Nothing stays distinct from 0.
    ''' </summary>
    Private m_Adjust_Price_NR As Nullable(Of Decimal)
    Public Property Adjust_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Adjust_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Adjust_Price_NR = value
        End Set
    End Property

    Private m_Options_Item_ID As Nullable(Of Decimal)
    Public Property Options_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Options_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Options_Item_ID = value
        End Set
    End Property

    Private m_Option_Item_Name_TX As String
    Public Property Option_Item_Name_TX() As String
        Get
            Return m_Option_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Option_Item_Name_TX = value
        End Set
    End Property

    Private m_Option_Item_UPC_TX As String
    Public Property Option_Item_UPC_TX() As String
        Get
            Return m_Option_Item_UPC_TX
        End Get
        Set(ByVal value As String)
            m_Option_Item_UPC_TX = value
        End Set
    End Property

    Private m_Show_On_POS_YN As String
    Public Property Show_On_POS_YN() As String
        Get
            Return m_Show_On_POS_YN
        End Get
        Set(ByVal value As String)
            m_Show_On_POS_YN = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT is kept apart from Mod_DT. Nothing here copies one into the other, so a
    ''' loader must fill both if they are to match.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' DtoGUID is never generated here; a new instance carries the default Guid until the caller
    ''' assigns one.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class raises HasChanges, so it reflects only what callers set explicitly.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
End Class
