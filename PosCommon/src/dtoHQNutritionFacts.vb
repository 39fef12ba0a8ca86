''' <summary>
''' Holds one nutrition-fact row as a serializable property bag. Its properties only read and write
''' their own private fields, with no validation or derived values. The row repeats several members
''' of dtoHQRefNutritionFacts, such as Value_YN, Unit_Of_Measure_TX, Daily_NR, Sort_Order_TX,
''' Invatron_CD and Eplum_CD. Nothing here copies them from a dtoHQRefNutritionFacts instance, so
''' the two disagree unless the code that fills them keeps them aligned. DtoGUID and the tracking
''' flags are never set by the class itself, and binary serialization through the Serializable
''' attribute copies every field.
''' </summary>
<Serializable()> _
Public Class dtoHQNutritionFacts


    Private m_Nutrition_Facts_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Item_ID and Ref_Nutrition_Facts_ID are both optional Nullable Decimals. The class requires
    ''' neither, so a row with both set to Nothing can still be stored.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Ref_Nutrition_Facts_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Value_TX and Percentage_Value_TX are free text, so "10", "10%" and "&lt;1" are all accepted
    ''' as written. Value_YN and Percentage_Value_YN are separate strings that no setter checks
    ''' against them, so a value can be present while its flag says otherwise.
    ''' </summary>
    Private m_Value_TX As String
    Private m_Percentage_Value_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Name_TX As String
    Private m_Value_YN As String
    Private m_Percentage_Value_YN As String
    Private m_Unit_Of_Measure_TX As String
    Private m_Daily_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Despite the _TX suffix this holds a Nullable Decimal, the same type as the matching member
    ''' of dtoHQRefNutritionFacts, so values move between the two without conversion. Nothing marks
    ''' a row with no order.
    ''' </summary>
    Private m_Sort_Order_TX As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from m_Activ_YN, and setting one leaves the other unchanged. A row can therefore
    ''' read as active while this copied flag reads inactive, or the reverse.
    ''' </summary>
    Private m_Ref_Nutrition_Facts_Activ_YN As String
    Private m_Invatron_CD As String
    Private m_Eplum_CD As String
    ''' <summary>
    ''' Separate from m_Mod_DT, and no member copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These flags start False and change only when a caller assigns them. Writing Value_TX or any
    ''' other data property leaves HasChanges untouched.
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

    Public Property Nutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            Return m_Nutrition_Facts_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Nutrition_Facts_ID = Value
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
    Public Property Ref_Nutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Nutrition_Facts_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Nutrition_Facts_ID = Value
        End Set
    End Property
    Public Property Value_TX() As String
        Get
            Return m_Value_TX
        End Get
        Set(ByVal Value As String)
            m_Value_TX = Value
        End Set
    End Property
    Public Property Percentage_Value_TX() As String
        Get
            Return m_Percentage_Value_TX
        End Get
        Set(ByVal Value As String)
            m_Percentage_Value_TX = Value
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
    Public Property Ref_Name_TX() As String
        Get
            Return m_Ref_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Ref_Name_TX = Value
        End Set
    End Property
    Public Property Value_YN() As String
        Get
            Return m_Value_YN
        End Get
        Set(ByVal Value As String)
            m_Value_YN = Value
        End Set
    End Property
    Public Property Percentage_Value_YN() As String
        Get
            Return m_Percentage_Value_YN
        End Get
        Set(ByVal Value As String)
            m_Percentage_Value_YN = Value
        End Set
    End Property
    Public Property Unit_Of_Measure_TX() As String
        Get
            Return m_Unit_Of_Measure_TX
        End Get
        Set(ByVal Value As String)
            m_Unit_Of_Measure_TX = Value
        End Set
    End Property
    Public Property Daily_NR() As Nullable(Of Decimal)
        Get
            Return m_Daily_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Daily_NR = Value
        End Set
    End Property
    Public Property Sort_Order_TX() As Nullable(Of Decimal)
        Get
            Return m_Sort_Order_TX
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Sort_Order_TX = Value
        End Set
    End Property
    Public Property Ref_Nutrition_Facts_Activ_YN() As String
        Get
            Return m_Ref_Nutrition_Facts_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Ref_Nutrition_Facts_Activ_YN = Value
        End Set
    End Property
    Public Property Invatron_CD() As String
        Get
            Return m_Invatron_CD
        End Get
        Set(ByVal Value As String)
            m_Invatron_CD = Value
        End Set
    End Property
    Public Property Eplum_CD() As String
        Get
            Return m_Eplum_CD
        End Get
        Set(ByVal Value As String)
            m_Eplum_CD = Value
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
