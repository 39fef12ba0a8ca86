' Holds one row of promotion detail as a serializable container. Each value sits in a private
' field and is reached only through a property whose getter and setter pass it straight through,
' with no checks or conversions. Beside the data are three tracking flags and a Guid that callers
' set themselves to mark the object as new, edited or removed. No setter touches them, so a
' property write alone never marks the object as changed. Because the type is Serializable, every
' private field, flags included, travels with the object when it is serialized.
Option Strict On

Imports System

''' <summary>
''' Serializable makes the runtime formatter copy the private fields by name. Renaming or retyping a
''' field therefore changes the serialized shape. Every field type used here (Decimal?, Date?,
''' String, Guid, Boolean) is itself serializable.
''' </summary>
<Serializable()> _
    Public Class dtoV_PromoDtl
    Inherits Object


    ''' <summary>
    ''' Identifiers and amounts use Decimal? so that Nothing can mean no value. A new instance
    ''' starts with all of them at Nothing rather than zero, so code reading them must test HasValue
    ''' or call GetValueOrDefault before doing arithmetic.
    ''' </summary>
    Private m_Promo_Dtl_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Promo_ID As Decimal?
    ''' <summary>
    ''' String fields start as Nothing. The setters store whatever they receive, including Nothing
    ''' or text of any length.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Promo_Name_TX As String
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Start_DT and End_DT are stored independently. The class never checks that the start comes
    ''' before the end, so a reversed range is accepted as given.
    ''' </summary>
    Private m_Start_DT As Date?
    Private m_End_DT As Date?
    Private m_Promo_Type As String
    Private m_PrimaryItemNum As String
    Private m_Vendor_ID As Decimal?
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Each price sits beside an ID field: RegPrice with RegPriceId, GroupPrice with GroupPriceId,
    ''' and the promo and mix-match pairs below. The class does not tie a price to its ID, so
    ''' changing one leaves the other untouched and callers must update both.
    ''' </summary>
    Private m_RegPrice As Decimal?
    Private m_RegPriceId As Decimal?
    Private m_GroupPrice As Decimal?
    Private m_GroupPriceId As Decimal?
    Private m_Promo_Split_Price_NR As Decimal?
    ''' <summary>
    ''' Activ_YN and PromoActive_YN are separate strings with no link between them. Setting one
    ''' never changes the other, and neither setter limits the text to a fixed set of values.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_PromoPrice_ID As Decimal?
    Private m_PromoPrice_NR As Decimal?
    Private m_MixMatchPrice_ID As Decimal?
    Private m_MixMatchPrice_NR As Decimal?
    Private m_MixMatchID As Decimal?
    Private m_Ref_Mix_Match_CD As String
    ''' <summary>
    ''' Mix_Match_Qty is not range-checked, so zero, a negative number or Nothing are all stored as
    ''' given.
    ''' </summary>
    Private m_Mix_Match_Qty As Decimal?
    Private m_PromoActive_YN As String
    ''' <summary>
    ''' The creation and modification stamps are plain data. No setter here fills in a user or a
    ''' time, so whoever saves the object must assign them.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Ref_Unit_CD As Decimal?
    Private m_Unit_Name_TX As String
    Private m_Combination_YN As String
    Private m_TransmitToScale_YN As String
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' Price_Groups is a single string that the class never splits or parses. Any structure inside
    ''' the text is up to the code that builds and reads it.
    ''' </summary>
    Private m_Price_Groups As String
    Private m_Vendor_Part_No As String
    Private m_Scale_Dept_ID As Decimal?
    ''' <summary>
    ''' Nothing in this class copies Mod_DT into OriginalMod_DT. It keeps whatever value it was last
    ''' given, even after Mod_DT changes.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

    ''' <summary>
    ''' The constructor does not assign DtoGUID, so an instance has no distinct identity until a
    ''' caller sets one. Callers that tell instances apart by this value must assign it first.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are three independent Booleans that start False. The
    ''' class allows any mix of them, including all three True at once, so any rule about which
    ''' combinations make sense lives with the caller.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set

    End Property


    ''' <summary>
    ''' No property setter in this class raises HasChanges. Editing Promo_Dtl_ID or any other
    ''' property leaves it False unless the caller sets it explicitly.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set

    End Property


    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set

    End Property


    ''' <summary>
    ''' Runs only the Object constructor and assigns no field. A new instance therefore has every
    ''' nullable and string value at Nothing and every flag at False.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

    Public Property Promo_Dtl_ID() As Decimal?
        Get
            Return m_Promo_Dtl_ID
        End Get
        Set(value As Decimal?)
            m_Promo_Dtl_ID = value
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Promo_ID() As Decimal?
        Get
            Return m_Promo_ID
        End Get
        Set(value As Decimal?)
            m_Promo_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Color_ID() As Decimal?
        Get
            Return m_Color_ID
        End Get
        Set(value As Decimal?)
            m_Color_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(value As Decimal?)
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Promo_Name_TX() As String
        Get
            Return m_Promo_Name_TX
        End Get
        Set(value As String)
            m_Promo_Name_TX = value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    Public Property Start_DT() As Date?
        Get
            Return m_Start_DT
        End Get
        Set(value As Date?)
            m_Start_DT = value
        End Set
    End Property

    Public Property End_DT() As Date?
        Get
            Return m_End_DT
        End Get
        Set(value As Date?)
            m_End_DT = value
        End Set
    End Property

    Public Property Promo_Type() As String
        Get
            Return m_Promo_Type
        End Get
        Set(value As String)
            m_Promo_Type = value
        End Set
    End Property

    Public Property PrimaryItemNum() As String
        Get
            Return m_PrimaryItemNum
        End Get
        Set(value As String)
            m_PrimaryItemNum = value
        End Set
    End Property

    Public Property Vendor_ID() As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(value As Decimal?)
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' RegPrice is held as given. No price in this class is computed from another, so a promo or
    ''' group price above the regular price is accepted.
    ''' </summary>
    Public Property RegPrice() As Decimal?
        Get
            Return m_RegPrice
        End Get
        Set(value As Decimal?)
            m_RegPrice = value
        End Set
    End Property

    Public Property RegPriceId() As Decimal?
        Get
            Return m_RegPriceId
        End Get
        Set(value As Decimal?)
            m_RegPriceId = value
        End Set
    End Property

    Public Property GroupPrice() As Decimal?
        Get
            Return m_GroupPrice
        End Get
        Set(value As Decimal?)
            m_GroupPrice = value
        End Set
    End Property

    Public Property GroupPriceId() As Decimal?
        Get
            Return m_GroupPriceId
        End Get
        Set(value As Decimal?)
            m_GroupPriceId = value
        End Set
    End Property

    Public Property Promo_Split_Price_NR() As Decimal?
        Get
            Return m_Promo_Split_Price_NR
        End Get
        Set(value As Decimal?)
            m_Promo_Split_Price_NR = value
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

    Public Property PromoPrice_ID() As Decimal?
        Get
            Return m_PromoPrice_ID
        End Get
        Set(value As Decimal?)
            m_PromoPrice_ID = value
        End Set
    End Property

    Public Property PromoPrice_NR() As Decimal?
        Get
            Return m_PromoPrice_NR
        End Get
        Set(value As Decimal?)
            m_PromoPrice_NR = value
        End Set
    End Property

    Public Property MixMatchPrice_ID() As Decimal?
        Get
            Return m_MixMatchPrice_ID
        End Get
        Set(value As Decimal?)
            m_MixMatchPrice_ID = value
        End Set
    End Property

    Public Property MixMatchPrice_NR() As Decimal?
        Get
            Return m_MixMatchPrice_NR
        End Get
        Set(value As Decimal?)
            m_MixMatchPrice_NR = value
        End Set
    End Property

    Public Property MixMatchID() As Decimal?
        Get
            Return m_MixMatchID
        End Get
        Set(value As Decimal?)
            m_MixMatchID = value
        End Set
    End Property

    Public Property Ref_Mix_Match_CD() As String
        Get
            Return m_Ref_Mix_Match_CD
        End Get
        Set(value As String)
            m_Ref_Mix_Match_CD = value
        End Set
    End Property

    Public Property Mix_Match_Qty() As Decimal?
        Get
            Return m_Mix_Match_Qty
        End Get
        Set(value As Decimal?)
            m_Mix_Match_Qty = value
        End Set
    End Property

    Public Property PromoActive_YN() As String
        Get
            Return m_PromoActive_YN
        End Get
        Set(value As String)
            m_PromoActive_YN = value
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

    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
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

    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(value As Decimal?)
            m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Combination_YN() As String
        Get
            Return m_Combination_YN
        End Get
        Set(value As String)
            m_Combination_YN = value
        End Set
    End Property

    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property

    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(value As String)
            m_SendSpecialPrices_YN = value
        End Set
    End Property

    Public Property Price_Groups() As String
        Get
            Return m_Price_Groups
        End Get
        Set(value As String)
            m_Price_Groups = value
        End Set
    End Property

    Public Property Vendor_Part_No() As String
        Get
            Return m_Vendor_Part_No
        End Get
        Set(value As String)
            m_Vendor_Part_No = value
        End Set
    End Property

    Public Property Scale_Dept_ID() As Decimal?
        Get
            Return m_Scale_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Scale_Dept_ID = value
        End Set
    End Property

    ''' <summary>
    ''' This has the same Date? type as Mod_DT. Comparing the two with = yields Nothing rather than
    ''' True or False whenever either side has no value, so a plain If on that result will not take
    ''' the True branch.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
