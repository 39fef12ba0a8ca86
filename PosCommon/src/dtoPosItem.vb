''' <summary>
''' Holds one sale item's database columns, such as name, department, UPC, price amount, tare
''' weights, flags and per-store inventory quantity, along with four bookkeeping members that
''' callers use to track persistence state. The class contains no logic: every property reads or
''' writes its own private field, with no validation or conversion. Callers fill the fields, set
''' DtoGUID, and mark the object with IsInserted, HasChanges or IsDeleted so that other code can
''' decide what to do with it. Because of the Serializable attribute, all private fields, the flags
''' included, travel with a serialized copy.
''' </summary>
<Serializable()> _
Public Class dtoPosItem


#Region "Declarations"

    ''' <summary>
    ''' None of these fields gets a value in the constructor, so each starts as Nothing. Nullable
    ''' decimals and dates let a missing column value stay distinct from 0 or a real date.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Vendor_Name_TX As String
    Private m_UPC_TX As String
    ''' <summary>
    ''' Reading Amnt_NR as a plain Decimal while it holds Nothing throws, so callers must check
    ''' HasValue before doing price arithmetic.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' Wrapped and unwrapped tare weights are stored side by side. Nothing in this class picks
    ''' between them or applies Force_Tare_YN, so that choice belongs to the calling code.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The _YN members are plain strings. The class accepts any text or Nothing, so comparisons
    ''' against a flag value must handle Nothing and casing themselves.
    ''' </summary>
    Private m_Force_Tare_YN As String
    Private m_Prompt_For_Description_YN As String
    Private m_Fract_YN As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Any Decimal is accepted here, including negative or fractional quantities; Fract_YN is only
    ''' stored and does not limit this value.
    ''' </summary>
    Private m_Store_Inventory_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' OriginalMod_DT is a separate field from Mod_DT. Setting one never updates the other, so
    ''' callers must assign each explicitly.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)


#End Region


#Region "Methods"

    ''' <summary>
    ''' Assigns nothing, so all three Boolean flags start False and every nullable field starts as
    ''' Nothing until a caller sets it.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The class never generates this identifier itself; a caller that needs distinct DTOs must
    ''' assign a new Guid.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Getter/Setter for the GUID for this Dto
    ''' </summary>
    ''' <value>A Guid datatype used as a unique identifier</value>
    ''' <returns>Guid</returns>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Only callers change this flag. Saving the object elsewhere does not set it unless that code
    ''' does so explicitly.
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Getter/Setter for the ItemIsInserted property
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been inserted into the database</value>
    ''' <returns>Boolean</returns>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' The three flags are independent fields. Setting IsDeleted does not clear HasChanges, so the
    ''' rule stated below must be kept by callers.
    ''' </summary>
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Getter/Setter for the ItemHasChanges property.  Any DTO that is eventually persisted should have this
    ''' property set to true
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been changed</value>
    ''' <returns>Boolean</returns>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Marking an item deleted leaves all its data fields untouched, so the values stay available
    ''' to whatever code processes the deletion.
    ''' </summary>
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Getter/Setter for the IsDeleted property.  Use IsDeleted to delete a DTO (do not 
    ''' set HasChanges to true for deleted DTOs)
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been marked for deletion</value>
    ''' <returns>Boolean</returns>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region "Getters/Setters"

    ''' <summary>
    ''' Item_ID can hold Nothing, for example on a DTO whose key has not yet been assigned. Code
    ''' matching items by this key must allow for that.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal value As String)
            m_Force_Tare_YN = value
        End Set
    End Property

    Public Property Prompt_For_Description_YN() As String
        Get
            Return m_Prompt_For_Description_YN
        End Get
        Set(ByVal value As String)
            m_Prompt_For_Description_YN = value
        End Set
    End Property

    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            m_Fract_YN = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Store_ID pairs with Store_Inventory_Qty_NR. This class does not check that both are
            ' set together.
            m_Store_ID = value
        End Set
    End Property

    Public Property Store_Inventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Store_Inventory_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_Inventory_Qty_NR = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region


End Class
