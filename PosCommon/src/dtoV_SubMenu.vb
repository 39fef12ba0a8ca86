''' <summary>
''' Holds the fields of one sub-menu entry: its own ID, store, menu, menu item and item IDs, display
''' values such as name, image URL, color, SKU and control name, a header ID, and audit columns.
''' Each property reads or writes its private field directly, so the object validates nothing and
''' derives nothing. DtoGUID and the three state flags are kept alongside the data but are never set
''' by the class itself, and OriginalMod_DT stays separate from Mod_DT.
''' </summary>
<Serializable()>
Public Class dtoV_SubMenu

    ''' <summary>
    ''' DtoGUID is a non-nullable Guid that this class never generates; callers assign it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted start False and are independent; writing a data
    ''' property does not set HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' The five ID fields are independent nullable Decimals, and any subset may be Nothing. Nothing
    ''' checks that Menu_ID and MenuItem_ID belong together.
    ''' </summary>
    Private m_SubMenu_ID As System.Nullable(Of System.Decimal)
    Private m_Store_ID As System.Nullable(Of System.Decimal)
    Private m_Menu_ID As System.Nullable(Of System.Decimal)
    Private m_MenuItem_ID As System.Nullable(Of System.Decimal)
    Private m_Item_ID As System.Nullable(Of System.Decimal)
    Private m_Name_TX As System.String
    ''' <summary>
    ''' ImageUrl_TX is a String, not a Uri, so relative or malformed values are accepted unchanged.
    ''' </summary>
    Private m_ImageUrl_TX As System.String
    ''' <summary>
    ''' Color_TX is stored as text and never parsed into a color here; the format is whatever the
    ''' consuming code expects.
    ''' </summary>
    Private m_Color_TX As System.String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As System.String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As System.String
    Private m_Activ_YN As System.String
    ''' <summary>
    ''' SKU_TX is kept apart from Item_ID, and setting one does not look up or change the other.
    ''' </summary>
    Private m_SKU_TX As System.String
    ''' <summary>
    ''' Control_Name_TX is only text; nothing in this class resolves it to a control.
    ''' </summary>
    Private m_Control_Name_TX As System.String
    ''' <summary>
    ''' Sub_Menu_Header_ID is a different field from SubMenu_ID, and both may be Nothing at the same
    ''' time.
    ''' </summary>
    Private m_Sub_Menu_Header_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' OriginalMod_DT changes only through its own setter.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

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

        ''' <summary>
        ''' Reading .Value on this property while it is Nothing throws InvalidOperationException;
        ''' check HasValue first.
        ''' </summary>
        Public Property SubMenu_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_SubMenu_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_SubMenu_ID = Value
            End Set
        End Property


        Public Property Store_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Store_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Store_ID = Value
            End Set
        End Property


        Public Property Menu_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Menu_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Menu_ID = Value
            End Set
        End Property


        Public Property MenuItem_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_MenuItem_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_MenuItem_ID = Value
            End Set
        End Property


        Public Property Item_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Item_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Item_ID = Value
            End Set
        End Property


        Public Property Name_TX As System.String
            Get
                Return m_Name_TX
            End Get
            Set(ByVal Value As System.String)
                m_Name_TX = Value
            End Set
        End Property


        Public Property ImageUrl_TX As System.String
            Get
                Return m_ImageUrl_TX
            End Get
            Set(ByVal Value As System.String)
                m_ImageUrl_TX = Value
            End Set
        End Property


        Public Property Color_TX As System.String
            Get
                Return m_Color_TX
            End Get
            Set(ByVal Value As System.String)
                m_Color_TX = Value
            End Set
        End Property


        Public Property Creat_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Creat_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Creat_DT = Value
            End Set
        End Property


        Public Property Creat_BY As System.String
            Get
                Return m_Creat_BY
            End Get
            Set(ByVal Value As System.String)
                m_Creat_BY = Value
            End Set
        End Property


        Public Property Mod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Mod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Mod_DT = Value
            End Set
        End Property


        Public Property Mod_BY As System.String
            Get
                Return m_Mod_BY
            End Get
            Set(ByVal Value As System.String)
                m_Mod_BY = Value
            End Set
        End Property


        Public Property Activ_YN As System.String
            Get
                Return m_Activ_YN
            End Get
            Set(ByVal Value As System.String)
                m_Activ_YN = Value
            End Set
        End Property


        Public Property SKU_TX As System.String
            Get
                Return m_SKU_TX
            End Get
            Set(ByVal Value As System.String)
                m_SKU_TX = Value
            End Set
        End Property


        ''' <summary>
        ''' The getter returns the stored text as is, so case and spacing are whatever was assigned.
        ''' </summary>
        Public Property Control_Name_TX As System.String
            Get
                Return m_Control_Name_TX
            End Get
            Set(ByVal Value As System.String)
                m_Control_Name_TX = Value
            End Set
        End Property


        Public Property Sub_Menu_Header_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Sub_Menu_Header_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Sub_Menu_Header_ID = Value
            End Set
        End Property

        ''' <summary>
        ''' With VB's =, comparing this to Mod_DT gives Nothing if either is unset, and If treats
        ''' that as False.
        ''' </summary>
        Public Property OriginalMod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_OriginalMod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_OriginalMod_DT = Value
            End Set
        End Property


    End Class
