''' <summary>
''' Serializable, so the PromoItems array is serialized along with the header whenever the record is
''' copied.
''' </summary>
<Serializable()>
Public Class dtoPromo
    ''' <summary>
    ''' Nothing until assigned. Readers must handle a missing array as well as an empty one.
    ''' </summary>
    Private m_PromoItems As dtoV_PromoDtl()

    ''' <summary>
    ''' Promo_ID stays Nothing until it is assigned, because the class has no constructor that sets
    ''' it. Readers should test HasValue before reading Value, which throws
    ''' InvalidOperationException when the Nullable is empty.
    ''' </summary>
    Private m_Promo_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The String fields start as Nothing, and no setter trims text, checks its length or replaces
    ''' Nothing. Each getter returns exactly what was last assigned.
    ''' </summary>
    Private m_Promo_Name_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Start_DT and End_DT are not checked against each other. Either may be Nothing, and an end
  ''' before the start is accepted.
  ''' </summary>
  Private m_Start_DT As Nullable(Of Date)
  Private m_End_DT As Nullable(Of Date)
    ''' <summary>
    ''' Promo_Type, Promo_Tier_Type and Promo_PriceChange_Type are free text. Nothing here limits
    ''' them to a fixed set of codes or picks a price field according to their value.
    ''' </summary>
    Private m_Promo_Type As String
  Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' The _YN fields are plain Strings rather than Booleans. Any text or Nothing is accepted, and
    ''' no conversion to True or False happens in this class.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' The price fields are independent stored values. None is derived here from another, or from
    ''' Promo_Qty_NR.
    ''' </summary>
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Promo_Price_NR As Nullable(Of Decimal)
    Private m_MixMatchPrice_NR As Nullable(Of Decimal)
    Private m_Promo_Qty_NR As Nullable(Of Decimal)
    Private m_Promo_Split_Price_NR As Nullable(Of Decimal)
    Private m_Promo_Tier_Type As String
    Private m_Promo_PriceChange_Type As String
    Private m_Prompt_Before_Add_YN As String
    Private m_Auto_Add_YN As String
    ''' <summary>
    ''' Combination_YN is not checked against the contents or count of PromoItems.
    ''' </summary>
    Private m_Combination_YN As String
    ''' <summary>
    ''' Ref_Mix_Match_CD is stored separately from MixMatchPrice_NR, so setting one leaves the other
    ''' as it was.
    ''' </summary>
    Private m_Ref_Mix_Match_CD As String
    Private m_Auto_Remove_YN As String
    Private m_Promo_On_Hold_YN As String
    ''' <summary>
    ''' Price_Groups is a single String that this class never splits or parses. Any structure inside
    ''' it is handled by whoever reads it.
    ''' </summary>
    Private m_Price_Groups As String
  ''' <summary>
  ''' OriginalMod_DT sits beside Mod_DT. Neither setter copies into the other, so the loader must
  ''' fill it for it to hold the earlier value.
  ''' </summary>
  Private m_OriginalMod_DT As Nullable(Of Date)

    ''' <summary>
    ''' The sync fields change only when assigned. Nothing here keeps IsInserted, HasChanges and
    ''' IsDeleted consistent with each other or with DtoGUID.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three flags start as False. DtoGUID holds no generated value, so a caller must assign
    ''' one, for example with Guid.NewGuid, before using it to tell records apart.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Because the getter returns the stored array, a caller that runs ReDim on its own variable
    ''' gets a new array this property never sees. The new array must be assigned back through the
    ''' setter to take effect.
    ''' </summary>
    Public Property PromoItems() As dtoV_PromoDtl()
        Get
            Return (m_PromoItems)
        End Get
        Set(ByVal Value As dtoV_PromoDtl())
            ' The array reference itself is kept, not a copy. Later changes to its elements show
            ' through this property, and the getter hands out that same array.
            m_PromoItems = Value
        End Set
    End Property


    Public Property DtoGUID() As Guid
        Get
            Return (m_DtoGUID)
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return (m_IsInserted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' No other setter in this class raises HasChanges. Changing Promo_Price_NR or any other
    ''' property leaves HasChanges False until a caller sets it.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return (m_HasChanges)
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return (m_IsDeleted)
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property


    ''' <summary>
    ''' Assigning Nothing clears the ID. Nullable.Value is read-only, so the ID can only be changed
    ''' through this setter.
    ''' </summary>
    Public Property Promo_ID() As Nullable(Of Decimal)
        Get
            Return (m_Promo_ID)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Promo_ID = Value
        End Set
    End Property

    Public Property Promo_Name_TX() As String
        Get
            Return (m_Promo_Name_TX)
        End Get

        Set(ByVal Value As String)
            m_Promo_Name_TX = Value
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return (m_Store_ID)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Store_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Example: Start_DT set to a date with End_DT left Nothing is stored as given. A reader
    ''' checking whether a day falls inside the promotion must decide for itself what a missing end
    ''' means.
    ''' </summary>
    Public Property Start_DT() As Nullable(Of Date)
        Get
            Return (m_Start_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Start_DT = Value
    End Set
  End Property

  Public Property End_DT() As Nullable(Of Date)
        Get
            Return (m_End_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_End_DT = Value
    End Set
  End Property

  Public Property Promo_Type() As String
        Get
            Return (m_Promo_Type)
        End Get

        Set(ByVal Value As String)
            m_Promo_Type = Value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return (m_Creat_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Creat_DT = Value
    End Set
  End Property

  Public Property Creat_BY() As String
        Get
            Return (m_Creat_BY)
        End Get

        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return (m_Mod_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_Mod_DT = Value
    End Set
  End Property

  Public Property Mod_BY() As String
        Get
            Return (m_Mod_BY)
        End Get

        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return (m_Activ_YN)
        End Get

        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Example: Reg_Price_NR 5.00 and Promo_Price_NR 6.00 are both stored as given. Nothing here
    ''' compares them or rejects a promotional price above the regular price.
    ''' </summary>
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return (m_Reg_Price_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Reg_Price_NR = Value
        End Set
    End Property

    Public Property Promo_Price_NR() As Nullable(Of Decimal)
        Get
            Return (m_Promo_Price_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Promo_Price_NR = Value
        End Set
    End Property

    Public Property MixMatchPrice_NR() As Nullable(Of Decimal)
        Get
            Return (m_MixMatchPrice_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_MixMatchPrice_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Promo_Qty_NR is a Decimal, so a quantity such as 2.5 is kept exactly as given. Nothing here
    ''' rounds the value or rejects zero or a negative number.
    ''' </summary>
    Public Property Promo_Qty_NR() As Nullable(Of Decimal)
        Get
            Return (m_Promo_Qty_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Promo_Qty_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Example: with Promo_Price_NR 3.00 and Promo_Qty_NR 2, this property does not work out 1.50.
    ''' It returns Nothing until a split price is assigned.
    ''' </summary>
    Public Property Promo_Split_Price_NR() As Nullable(Of Decimal)
        Get
            Return (m_Promo_Split_Price_NR)
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Promo_Split_Price_NR = Value
        End Set
    End Property
    Public Property Promo_Tier_Type() As String
        Get
            Return (m_Promo_Tier_Type)
        End Get

        Set(ByVal Value As String)
            m_Promo_Tier_Type = Value
        End Set
    End Property

    Public Property Promo_PriceChange_Type() As String
        Get
            Return (m_Promo_PriceChange_Type)
        End Get

        Set(ByVal Value As String)
            m_Promo_PriceChange_Type = Value
        End Set
    End Property
    Public Property Prompt_Before_Add_YN() As String
        Get
            Return (m_Prompt_Before_Add_YN)
        End Get

        Set(ByVal Value As String)
            m_Prompt_Before_Add_YN = Value
        End Set
    End Property


    Public Property Auto_Add_YN() As String
        Get
            Return (m_Auto_Add_YN)
        End Get

        Set(ByVal Value As String)
            m_Auto_Add_YN = Value
        End Set
    End Property
    Public Property Combination_YN() As String
        Get
            Return (m_Combination_YN)
        End Get

        Set(ByVal Value As String)
            m_Combination_YN = Value
        End Set
    End Property

    Public Property Ref_Mix_Match_CD() As String
        Get
            Return (m_Ref_Mix_Match_CD)
        End Get

        Set(ByVal Value As String)
            m_Ref_Mix_Match_CD = Value
        End Set
    End Property


    Public Property Auto_Remove_YN() As String
        Get
            Return (m_Auto_Remove_YN)
        End Get

        Set(ByVal Value As String)
            m_Auto_Remove_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Promo_On_Hold_YN and Activ_YN are separate fields, and setting one does not change the
    ''' other. A reader that depends on both must check both.
    ''' </summary>
    Public Property Promo_On_Hold_YN() As String
        Get
            Return (m_Promo_On_Hold_YN)
        End Get

        Set(ByVal Value As String)
            m_Promo_On_Hold_YN = Value
        End Set
    End Property

    Public Property Price_Groups() As String
        Get
            Return (m_Price_Groups)
        End Get

        Set(ByVal Value As String)
            m_Price_Groups = Value
        End Set
    End Property


    ''' <summary>
    ''' The getter returns exactly the last value assigned. Comparing it with Mod_DT is only
    ''' meaningful once both have been filled from the same load.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return (m_OriginalMod_DT)
        End Get

    Set(ByVal Value As Nullable(Of Date))
      m_OriginalMod_DT = Value
    End Set
  End Property

End Class
