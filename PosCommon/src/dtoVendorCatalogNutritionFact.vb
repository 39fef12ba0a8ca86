''' <summary>
''' Holds one nutrition fact for a vendor item as a serializable bag of properties: an item number
''' and the nutrient type, amount, percentage, serving size and servings per container, all as text,
''' plus audit stamps and Vendor_ID. It also carries the DtoGUID, IsInserted, HasChanges and
''' IsDeleted bookkeeping members. Each property passes its value to and from one private field
''' without parsing or checks. Code that fills or saves an instance is responsible for the
''' bookkeeping flags, because no setter changes them.
''' </summary>
<Serializable()> _
Public Class dtoVendorCatalogNutritionFact

#Region " Property Declarations "
    ''' <summary>
    ''' Nullable so that an unsaved fact can have no key; HasValue is False until one is assigned.
    ''' </summary>
    Private m_Vendor_Catalog_Nutrition_Facts_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The item number is text, held apart from the Decimal m_Vendor_ID; the class never links or
    ''' checks the two.
    ''' </summary>
    Private m_Vendor_Num_TX As String
    ''' <summary>
    ''' Nutrient amounts are stored as text, not numbers, so nothing here parses them. In VB, "5" +
    ''' "10" on two strings gives "510", so a caller must convert with Decimal.Parse or TryParse
    ''' before doing arithmetic.
    ''' </summary>
    Private m_Nutrition_Percentage_Value_TX As String
    Private m_Nutrition_Type_TX As String
    Private m_Nutrition_Value_TX As String
    Private m_Serving_Size_Description_TX As String
    ''' <summary>
    ''' Also text, so a value that is not a number is held as given; any numeric use depends on the
    ''' caller's parsing, which has to handle Nothing and such text.
    ''' </summary>
    Private m_Servings_Per_Container_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' A plain string; any value, or Nothing, is accepted.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Independent of m_Mod_DT; assigning one leaves the other as it was.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Bookkeeping members with no tie to the nutrition data; the Booleans start False.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
#End Region

#Region " Property Definitions "
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' Never set by the data setters; a caller that edits Nutrition_Value_TX must also set
    ''' HasChanges if it wants the edit tracked.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

    Public Property Vendor_Catalog_Nutrition_Facts_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_Catalog_Nutrition_Facts_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Vendor_Catalog_Nutrition_Facts_ID = Value
        End Set
    End Property

    Public Property Vendor_Num_TX() As String
        Get
            Return Me.m_Vendor_Num_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_Num_TX = Value
        End Set
    End Property

    Public Property Nutrition_Percentage_Value_TX() As String
        Get
            Return Me.m_Nutrition_Percentage_Value_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Nutrition_Percentage_Value_TX = Value
        End Set
    End Property

    Public Property Nutrition_Type_TX() As String
        Get
            Return Me.m_Nutrition_Type_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Nutrition_Type_TX = Value
        End Set
    End Property

    Public Property Nutrition_Value_TX() As String
        Get
            Return Me.m_Nutrition_Value_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Nutrition_Value_TX = Value
        End Set
    End Property

    Public Property Serving_Size_Description_TX() As String
        Get
            Return Me.m_Serving_Size_Description_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Serving_Size_Description_TX = Value
        End Set
    End Property

    Public Property Servings_Per_Container_TX() As String
        Get
            Return Me.m_Servings_Per_Container_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Servings_Per_Container_TX = Value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Creat_DT = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Because the value is nullable, comparing it with = gives Nothing when it is unset, which an
    ''' If treats as False.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Vendor_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Starts as Nothing and keeps whatever is assigned; nothing in the class copies it from
    ''' Mod_DT.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property
#End Region
End Class
