''' <summary>
''' Holds one price row for a sold item between layers: its amount, optional time window, store,
''' mix-and-match and discount references, customer group, formula text and display level. It
''' carries no logic. Every property is a direct wrapper over its private field, and the
''' Serializable attribute lets the whole instance be serialized, which works only while every field
''' type stays serializable. The change-tracking flags and DtoGUID are plain values that callers
''' must maintain.
''' </summary>
<Serializable()>
Public Class dtoPosPrice
    Public Sub New()
    End Sub


    ''' <summary>
    ''' Not generated by the constructor; it stays at the Guid default until assigned.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent Booleans. Nothing here stops all three
    ''' from being True at once, so the code that reads them decides which one wins.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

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

    ''' <summary>
    ''' Nothing means the price row has no id yet, which differs from an id of 0.
    ''' </summary>
    Private m_price_id As Decimal?
    Public Property price_id As Decimal?
        Get
            Return m_price_id
        End Get
        Set(value As Decimal?)
            m_price_id = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a nullable DateTime rather than text, so a caller with a string must parse it before
    ''' assigning. end_time_tx has the same type.
    ''' </summary>
    Private m_start_time_tx As DateTime?
    Public Property start_time_tx As DateTime?
        Get
            Return m_start_time_tx
        End Get
        Set(value As DateTime?)
            m_start_time_tx = value
        End Set
    End Property

    ''' <summary>
    ''' The class enforces no ordering between start_time_tx and end_time_tx, and either may be
    ''' Nothing on its own.
    ''' </summary>
    Private m_end_time_tx As DateTime?
    Public Property end_time_tx As DateTime?
        Get
            Return m_end_time_tx
        End Get
        Set(value As DateTime?)
            m_end_time_tx = value
        End Set
    End Property

    ''' <summary>
    ''' Kept unrounded as a nullable Decimal. Nothing means no amount is set, while 0 is a real zero
    ''' price.
    ''' </summary>
    Private m_amnt_nr As Decimal?
    Public Property amnt_nr As Decimal?
        Get
            Return m_amnt_nr
        End Get
        Set(value As Decimal?)
            m_amnt_nr = value
        End Set
    End Property

    Private m_stuff_we_sell_id As Decimal?
    Public Property stuff_we_sell_id As Decimal?
        Get
            Return m_stuff_we_sell_id
        End Get
        Set(value As Decimal?)
            m_stuff_we_sell_id = value
        End Set
    End Property

    Private m_ref_price_cd As String
    Public Property ref_price_cd As String
        Get
            Return m_ref_price_cd
        End Get
        Set(value As String)
            m_ref_price_cd = value
        End Set
    End Property
    Private m_activ_yn As String
    Public Property activ_yn As String
        Get
            Return m_activ_yn
        End Get
        Set(value As String)
            m_activ_yn = value
        End Set
    End Property

    Private m_change_dt As Date?
    Public Property change_dt As Date?
        Get
            Return m_change_dt
        End Get
        Set(value As Date?)
            m_change_dt = value
        End Set
    End Property
    ''' <summary>
    ''' Typed as String here, while dtoPosReg and dtoPosSaleDtlForReturn hold their store ids as
    ''' Decimal?, so values moved between those classes must be converted.
    ''' </summary>
    Private m_Store_ID As String
    Public Property Store_ID As String
        Get
            Return m_Store_ID
        End Get
        Set(value As String)
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing leaves the price unlinked from any mix-and-match id. No lookup happens here.
    ''' </summary>
    Private m_mix_match_id As Decimal?
    Public Property mix_match_id As Decimal?
        Get
            Return m_mix_match_id
        End Get
        Set(value As Decimal?)
            m_mix_match_id = value
        End Set
    End Property

    Private m_Ref_Discount_CD As String
    Public Property Ref_Discount_CD As String
        Get
            Return m_Ref_Discount_CD
        End Get
        Set(value As String)
            m_Ref_Discount_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of amnt_nr. The class does not cap or compare the two, so a maximum
    ''' larger than the price is accepted.
    ''' </summary>
    Private m_Max_Discount_NR As Decimal?
    Public Property Max_Discount_NR As Decimal?
        Get
            Return m_Max_Discount_NR
        End Get
        Set(value As Decimal?)
            m_Max_Discount_NR = value
        End Set
    End Property

    Private m_Ref_Cust_Group_ID As Decimal?
    Public Property Ref_Cust_Group_ID As Decimal?
        Get
            Return m_Ref_Cust_Group_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Cust_Group_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as raw text. This class never parses or evaluates it, so any syntax errors surface only
    ''' where callers use it.
    ''' </summary>
    Private m_Formula_TX As String
    Public Property Formula_TX As String
        Get
            Return m_Formula_TX
        End Get
        Set(value As String)
            m_Formula_TX = value
        End Set
    End Property

    ''' <summary>
    ''' PriceLevelName and PriceLevelColor are free Strings, and no colour format is checked on
    ''' assignment.
    ''' </summary>
    Private m_PriceLevelName As String
    Public Property PriceLevelName As String
        Get
            Return m_PriceLevelName
        End Get
        Set(value As String)
            m_PriceLevelName = value
        End Set
    End Property
    Private m_PriceLevelColor As String
    Public Property PriceLevelColor As String
        Get
            Return m_PriceLevelColor
        End Get
        Set(value As String)
            m_PriceLevelColor = value
        End Set
    End Property


    ''' <summary>
    ''' Never copied from change_dt inside the class, so a loader must set both values when it needs
    ''' the earlier one after change_dt is edited.
    ''' </summary>
    Private m_Originalchange_dt As Date?
    Public Property Originalchange_dt() As Date?
        Get
            Return m_Originalchange_dt
        End Get
        Set(ByVal value As Date?)
            m_Originalchange_dt = value
        End Set
    End Property
End Class
