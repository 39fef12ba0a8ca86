''' <summary>
''' Holds one price row as a serializable property bag whose properties only read and write their
''' own private fields. Nothing in the class validates, derives or links values. The start and end
''' times are never compared, a maximum discount is not checked against the amount, and no single
''' reference among Item_ID, Store_ID, Mix_Match_ID, Promo_ID, Part_ID or Ref_Cust_Group_ID is
''' required. DtoGUID and the tracking flags are left for callers to maintain. The Serializable
''' attribute lets binary serialization copy every field, flags included.
''' </summary>
<Serializable()> _
Public Class dtoHQPrice


    Private m_Price_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nullable, so an unset amount reads back as Nothing rather than 0. VB lifted arithmetic
    ''' carries that through: with Amnt_NR as Nothing, Amnt_NR minus 1 is also Nothing.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Ref_Price_CD As String
    ''' <summary>
    ''' No check ties the two times together. An End_Time_DT one hour before Start_Time_DT is stored
    ''' as given, and either time may be Nothing on its own.
    ''' </summary>
    Private m_Start_Time_DT As Nullable(Of DateTime)
    Private m_End_Time_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Item_ID, Store_ID, Mix_Match_ID and Promo_ID are all optional, and any combination is
    ''' storable, including none of them set.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Mix_Match_ID As Nullable(Of Decimal)
    Private m_Promo_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Part_ID As Nullable(Of Decimal)
    Private m_Ref_Discount_CD As String
    ''' <summary>
    ''' Not compared with Amnt_NR or Ref_Discount_CD, so a cap larger than the amount, or a negative
    ''' one, is accepted.
    ''' </summary>
    Private m_Max_Discount_NR As Nullable(Of Decimal)
    Private m_Ref_Cust_Group_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Only stored text: this class neither parses nor evaluates it, so a malformed formula is kept
    ''' unchanged until other code reads it.
    ''' </summary>
    Private m_Formula_TX As String
    ''' <summary>
    ''' A Nullable Decimal, so fractional thresholds such as 1.5 fit, and Nothing stays distinct
    ''' from a threshold of 0.
    ''' </summary>
    Private m_Qualify_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Separate from m_Mod_DT, and no member copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These flags start False and change only when a caller assigns them. Editing Amnt_NR or any
    ''' other data property does not mark the row as changed.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property

    Public Property Price_ID() As Nullable(Of Decimal)
        Get
            Return m_Price_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Price_ID = Value
        End Set
    End Property
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Amnt_NR = Value
        End Set
    End Property
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Price_CD = Value
        End Set
    End Property
    Public Property Start_Time_DT() As Nullable(Of DateTime)
        Get
            Return m_Start_Time_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Start_Time_DT = Value
        End Set
    End Property
    Public Property End_Time_DT() As Nullable(Of DateTime)
        Get
            Return m_End_Time_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_End_Time_DT = Value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Store_ID = Value
        End Set
    End Property
    Public Property Mix_Match_ID() As Nullable(Of Decimal)
        Get
            Return m_Mix_Match_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Mix_Match_ID = Value
        End Set
    End Property
    Public Property Promo_ID() As Nullable(Of Decimal)
        Get
            Return m_Promo_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Promo_ID = Value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            Return m_Part_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Part_ID = Value
        End Set
    End Property
    Public Property Ref_Discount_CD() As String
        Get
            Return m_Ref_Discount_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Discount_CD = Value
        End Set
    End Property
    Public Property Max_Discount_NR() As Nullable(Of Decimal)
        Get
            Return m_Max_Discount_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Max_Discount_NR = Value
        End Set
    End Property
    Public Property Ref_Cust_Group_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Cust_Group_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Cust_Group_ID = Value
        End Set
    End Property
    Public Property Formula_TX() As String
        Get
            Return m_Formula_TX
        End Get
        Set(ByVal Value As String)
            m_Formula_TX = Value
        End Set
    End Property
    Public Property Qualify_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qualify_Qty_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Qualify_Qty_NR = Value
        End Set
    End Property
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_OriginalMod_DT = Value
        End Set
    End Property


End Class
