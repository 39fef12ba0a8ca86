' Holds one promotion item row, widening the detail data with flags, tier type, PLU text and
' department number, as a serializable bag of pass-through properties. Every value is nullable or
' a string and is stored exactly as assigned, with no derived or checked fields. Tracking flags
' and DtoGUID are set only by callers; no setter marks the object as changed. No Option Strict
' statement appears here, so the project-level setting decides whether implicit narrowing
' conversions compile in this code.
Imports System

''' <summary>
''' Serialization covers all 44 data fields plus DtoGUID and the three tracking flags. Renaming or
''' retyping any private field changes the serialized form.
''' </summary>
<Serializable()> _
    Public Class dtoV_PromoItems
    Inherits Object


    ''' <summary>
    ''' Item_ID and Promo_ID are both nullable and neither is required. An instance can hold an item
    ''' with no promotion, or the reverse.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Promo_ID As Decimal?
    Private m_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    ''' <summary>
    ''' Ref_Item_CD is text while Ref_Unit_CD further down is a Decimal?. Code moving values between
    ''' them must convert, and text that is not a number fails that conversion.
    ''' </summary>
    Private m_Ref_Item_CD As String
    Private m_Promo_Name_TX As String
    Private m_Store_ID As Decimal?
    Private m_Start_DT As Date?
    Private m_End_DT As Date?
    Private m_Promo_Type As String
    Private m_PrimaryItemNum As String
    Private m_Vendor_ID As Decimal?
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' Vendor_YN, Mfg_YN and Rain_Check_YN are free text. The setters accept any string or Nothing,
    ''' and none of them affects another field.
    ''' </summary>
    Private m_Vendor_YN As String
    Private m_Mfg_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' PromoPrice_ID is not kept in step with PromoPrice or Promo_Split_Price_NR; each is set on
    ''' its own.
    ''' </summary>
    Private m_PromoPrice_ID As Decimal?
    Private m_Promo_Split_Price_NR As Decimal?
    Private m_Promo_Tier_Type As String
    ''' <summary>
    ''' RegPrice, PromoPrice and MixMatchPrice are stored side by side with no ordering rule. A
    ''' promo price of 12 against a regular price of 10 is accepted exactly as given.
    ''' </summary>
    Private m_RegPrice As Decimal?
    Private m_PromoPrice As Decimal?
    Private m_MixMatchPrice As Decimal?
    Private m_MixMatchID As Decimal?
    Private m_Ref_Mix_Match_CD As String
    ''' <summary>
    ''' Mix_Match_Qty accepts zero, negative values and Nothing without complaint.
    ''' </summary>
    Private m_Mix_Match_Qty As Decimal?
    Private m_PromoActive_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Activ_YN As String
    Private m_Ref_Unit_CD As Decimal?
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' Combination_YN and SetCombinaton_YN are two unrelated strings. The second's spelling is the
    ''' public member name and the serialized field name, so changing it breaks callers that bind to
    ''' it.
    ''' </summary>
    Private m_Combination_YN As String
    Private m_SetCombinaton_YN As String
    Private m_Vendor_Part_No As String
    ''' <summary>
    ''' PLU_TX is a string, so leading zeros and non-digit characters in it survive unchanged.
    ''' Dept_Num_ID beside it is numeric.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_Dept_Num_ID As Decimal?
    Private m_TransmitToScale_YN As String
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' OriginalMod_DT is never refreshed from Mod_DT by this class. It holds only what a caller
    ''' last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

    ''' <summary>
    ''' DtoGUID is not assigned by the constructor. Callers that key or match instances on it must
    ''' set it themselves.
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
    ''' The three flags start False and are fully independent. The class permits any combination, so
    ''' callers own the rules about which combinations are meaningful.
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
    ''' HasChanges is never set by the data property setters, so edits through them go unrecorded
    ''' unless the caller raises it.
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
    ''' Runs only the Object constructor. All data fields start as Nothing and all flags as False.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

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

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            m_Ref_Item_CD = value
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

    Public Property Vendor_YN() As String
        Get
            Return m_Vendor_YN
        End Get
        Set(value As String)
            m_Vendor_YN = value
        End Set
    End Property

    Public Property Mfg_YN() As String
        Get
            Return m_Mfg_YN
        End Get
        Set(value As String)
            m_Mfg_YN = value
        End Set
    End Property

    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            m_Rain_Check_YN = value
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

    Public Property Promo_Split_Price_NR() As Decimal?
        Get
            Return m_Promo_Split_Price_NR
        End Get
        Set(value As Decimal?)
            m_Promo_Split_Price_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Promo_Tier_Type is free text. Nothing here checks it against Promo_Type or any tier data.
    ''' </summary>
    Public Property Promo_Tier_Type() As String
        Get
            Return m_Promo_Tier_Type
        End Get
        Set(value As String)
            m_Promo_Tier_Type = value
        End Set
    End Property

    Public Property RegPrice() As Decimal?
        Get
            Return m_RegPrice
        End Get
        Set(value As Decimal?)
            m_RegPrice = value
        End Set
    End Property

    Public Property PromoPrice() As Decimal?
        Get
            Return m_PromoPrice
        End Get
        Set(value As Decimal?)
            m_PromoPrice = value
        End Set
    End Property

    Public Property MixMatchPrice() As Decimal?
        Get
            Return m_MixMatchPrice
        End Get
        Set(value As Decimal?)
            m_MixMatchPrice = value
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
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

    Public Property SetCombinaton_YN() As String
        Get
            Return m_SetCombinaton_YN
        End Get
        Set(value As String)
            m_SetCombinaton_YN = value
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

    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            m_PLU_TX = value
        End Set
    End Property

    Public Property Dept_Num_ID() As Decimal?
        Get
            Return m_Dept_Num_ID
        End Get
        Set(value As Decimal?)
            m_Dept_Num_ID = value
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

    ''' <summary>
    ''' Comparing this with Mod_DT yields Nothing, not False, whenever either value is missing.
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
