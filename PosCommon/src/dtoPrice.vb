''' <summary>
''' Carries one price row between layers as a plain, serializable set of values: an amount, its
''' start and end times, the item, store, mix-match and promotion it belongs to, audit stamps and
''' discount settings. Each property reads or writes its own private field directly. No property
''' validates, converts or has side effects, so whatever a caller assigns is exactly what is later
''' read back or serialized. The GUID and the inserted, changed and deleted flags are never set by
''' the class itself. The code that loads, edits and saves these objects has to keep them
''' meaningful.
''' </summary>
<Serializable()> _
Public Class dtoPrice
    ''' <summary>
    ''' Numeric values use Nullable(Of Decimal), so a value that was never set reads back as Nothing
    ''' rather than 0. Reading Price_ID.Value without first checking HasValue throws
    ''' InvalidOperationException on such an object.
    ''' </summary>
    Private m_Price_ID As System.Nullable(Of Decimal)
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Codes and flags are plain Strings with no check on allowed values. Nothing, an empty string
    ''' and any other text are all stored unchanged.
    ''' </summary>
    Private m_Ref_Price_CD As String
    ''' <summary>
    ''' Start_Time_DT and End_Time_DT are independent. Nothing here requires the start to come
    ''' before the end, or either one to be set.
    ''' </summary>
    Private m_Start_Time_DT As System.Nullable(Of Date)
    Private m_End_Time_DT As System.Nullable(Of Date)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Mix_Match_ID As System.Nullable(Of Decimal)
    Private m_Promo_ID As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Activ_YN is a String, not a Boolean, so any test of it is a string comparison made by
    ''' callers. Case and surrounding spaces are not normalized here.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Promo_Name_TX As String
    Private m_Part_ID As System.Nullable(Of Decimal)
    Private m_Ref_Discount_CD As String
    Private m_Max_Discount_NR As System.Nullable(Of Decimal)
    Private m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Formula_TX is stored verbatim; this class never parses or evaluates it.
    ''' </summary>
    Private m_Formula_TX As String
    Private m_Qualify_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' OriginalMod_DT is kept apart from Mod_DT, and no member copies one into the other. Whoever
    ''' loads the object must fill both if they are meant to agree.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' The GUID is never generated here; it holds whatever the caller assigned. Freshly constructed
    ''' objects all share the same default value, so code that uses it to tell instances apart must
    ''' assign it first.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The three flags start False and are independent of each other. Setting IsDeleted does not
    ''' clear IsInserted or HasChanges, so a combination such as inserted-and-deleted can exist and
    ''' has to be resolved by the caller.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning any data property below leaves this flag untouched. An edit counts as a change
    ''' only when the editing code also sets HasChanges.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Serialization of a Serializable class follows its private field names. Renaming a backing
    ''' field such as m_Price_ID breaks reading data serialized under the old name, even if the
    ''' property name stays the same.
    ''' </summary>
    Public Property Price_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Price_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Price_ID = Value
        End Set
    End Property
    Public Property Amnt_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Amnt_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Amnt_NR = Value
        End Set
    End Property
    Public Property Ref_Price_CD As String
        Get
            Return Me.m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Price_CD = Value
        End Set
    End Property
    Public Property Start_Time_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Start_Time_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Start_Time_DT = Value
        End Set
    End Property
    Public Property End_Time_DT As System.Nullable(Of Date)
        Get
            Return Me.m_End_Time_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_End_Time_DT = Value
        End Set
    End Property
    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Item_ID = Value
        End Set
    End Property
    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Store_ID = Value
        End Set
    End Property
    Public Property Mix_Match_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Mix_Match_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Mix_Match_ID = Value
        End Set
    End Property
    Public Property Promo_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Promo_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Promo_ID = Value
        End Set
    End Property
    Public Property Creat_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property
    Public Property Promo_Name_TX As String
        Get
            Return Me.m_Promo_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Promo_Name_TX = Value
        End Set
    End Property
    Public Property Part_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Part_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Part_ID = Value
        End Set
    End Property
    Public Property Ref_Discount_CD As String
        Get
            Return Me.m_Ref_Discount_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Discount_CD = Value
        End Set
    End Property
    Public Property Max_Discount_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Max_Discount_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Max_Discount_NR = Value
        End Set
    End Property
    Public Property Ref_Cust_Group_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Cust_Group_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Ref_Cust_Group_ID = Value
        End Set
    End Property
    Public Property Formula_TX As String
        Get
            Return Me.m_Formula_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Formula_TX = Value
        End Set
    End Property
    Public Property Qualify_Qty_NR As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qualify_Qty_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Qualify_Qty_NR = Value
        End Set
    End Property
    Public Property OriginalMod_DT As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property
End Class
