''' <summary>
''' Carries the values of one dtoPosItemOption record as serializable fields, each read or written
''' directly by one property. Alongside the key fields it stores copies of display text,
''' Options_Value_Name_TX and Options_Category_Name_TX, that nothing here looks up or keeps in step
''' with the IDs. It does no validation and no pricing, and its properties can be set in any order.
''' The DtoGUID and the IsInserted, HasChanges and IsDeleted flags are handled only by outside code.
''' </summary>
<System.Serializable()>
Public Class dtoPosItemOption

    ''' <summary>
    ''' Item_Options_ID stays Nothing until assigned, which separates an unkeyed object from one
    ''' with key 0.
    ''' </summary>
    Private m_Item_Options_ID As Decimal?
    Private m_Options_Category_ID As Decimal?
    ''' <summary>
    ''' Item_ID and Options_Item_ID are separate fields; no setter copies one into the other.
    ''' </summary>
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' Options_Value_ID and Options_Value_TX are stored independently; setting the ID does not fill
    ''' in the text.
    ''' </summary>
    Private m_Options_Value_ID As Decimal?
    Private m_Options_Value_TX As String
    ''' <summary>
    ''' Order_BY_NR is Decimal?, so a fractional sort value is kept as given; nothing in this class
    ''' sorts by it.
    ''' </summary>
    Private m_Order_BY_NR As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Store_ID is a String in this class, while dtoOptionsCategory and dtoOptionsValues type it as
    ''' Decimal?, so copying between them needs an explicit conversion.
    ''' </summary>
    Private m_Store_ID As String
    ''' <summary>
    ''' Default_YN, Required_YN and Multi_Select_YN are separate strings. Nothing here checks how
    ''' they combine, for example a required option that has no default.
    ''' </summary>
    Private m_Default_YN As String
    Private m_Required_YN As String
    Private m_Multi_Select_YN As String
    ''' <summary>
    ''' Default_Qty_NR and Adjust_Price_NR have no range checks, so zero, negative and Nothing all
    ''' pass through. No price is computed here from Adjust_Price_NR.
    ''' </summary>
    Private m_Default_Qty_NR As Decimal?
    Private m_Adjust_Price_NR As Decimal?
    ''' <summary>
    ''' The two name fields are stored text, not looked up from Options_Value_ID or
    ''' Options_Category_ID. They can drift from those keys unless callers set them together.
    ''' </summary>
    Private m_Options_Value_Name_TX As String
    Private m_Options_Category_Name_TX As String
    Private m_Options_Item_ID As Decimal?
    ''' <summary>
    ''' This Show_On_POS_YN does not depend on the Show_On_POS_YN of dtoOptionsCategory; nothing
    ''' copies between them.
    ''' </summary>
    Private m_Show_On_POS_YN As String
    ''' <summary>
    ''' The Serializable attribute makes formatters write these private fields by name, so renaming
    ''' or retyping one changes the serialized form.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No data setter raises m_HasChanges; code that edits values must set it itself.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Fields start at Nothing, and the three flags start at False.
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

    Public Property Item_Options_ID As Decimal?
        Get
            Return m_Item_Options_ID
        End Get
        Set(value As Decimal?)
            m_Item_Options_ID = value
        End Set
    End Property


    Public Property Options_Category_ID As Decimal?
        Get
            Return m_Options_Category_ID
        End Get
        Set(value As Decimal?)
            m_Options_Category_ID = value
        End Set
    End Property


    Public Property Item_ID As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = value
        End Set
    End Property


    Public Property Options_Value_ID As Decimal?
        Get
            Return m_Options_Value_ID
        End Get
        Set(value As Decimal?)
            m_Options_Value_ID = value
        End Set
    End Property


    Public Property Options_Value_TX As String
        Get
            Return m_Options_Value_TX
        End Get
        Set(value As String)
            m_Options_Value_TX = value
        End Set
    End Property


    Public Property Order_BY_NR As Decimal?
        Get
            Return m_Order_BY_NR
        End Get
        Set(value As Decimal?)
            m_Order_BY_NR = value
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


    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property


    Public Property Store_ID As String
        Get
            Return m_Store_ID
        End Get
        Set(value As String)
            m_Store_ID = value
        End Set
    End Property


    Public Property Default_YN As String
        Get
            Return m_Default_YN
        End Get
        Set(value As String)
            m_Default_YN = value
        End Set
    End Property


    Public Property Required_YN As String
        Get
            Return m_Required_YN
        End Get
        Set(value As String)
            m_Required_YN = value
        End Set
    End Property


    Public Property Multi_Select_YN As String
        Get
            Return m_Multi_Select_YN
        End Get
        Set(value As String)
            m_Multi_Select_YN = value
        End Set
    End Property


    Public Property Default_Qty_NR As Decimal?
        Get
            Return m_Default_Qty_NR
        End Get
        Set(value As Decimal?)
            m_Default_Qty_NR = value
        End Set
    End Property


    Public Property Adjust_Price_NR As Decimal?
        Get
            Return m_Adjust_Price_NR
        End Get
        Set(value As Decimal?)
            m_Adjust_Price_NR = value
        End Set
    End Property


    Public Property Options_Value_Name_TX As String
        Get
            Return m_Options_Value_Name_TX
        End Get
        Set(value As String)
            m_Options_Value_Name_TX = value
        End Set
    End Property


    Public Property Options_Category_Name_TX As String
        Get
            Return m_Options_Category_Name_TX
        End Get
        Set(value As String)
            m_Options_Category_Name_TX = value
        End Set
    End Property


    Public Property Options_Item_ID As Decimal?
        Get
            Return m_Options_Item_ID
        End Get
        Set(value As Decimal?)
            m_Options_Item_ID = value
        End Set
    End Property


    Public Property Show_On_POS_YN As String
        Get
            Return m_Show_On_POS_YN
        End Get
        Set(value As String)
            m_Show_On_POS_YN = value
        End Set
    End Property


End Class
