''' <summary>
''' Carries one item's data as a serializable set of private fields behind plain get/set properties.
''' The fields are nullable decimal keys and amounts, text columns, string *_YN flags, audit stamps,
''' display names stored beside IDs, and two arrays of child detail dtos. No property validates,
''' converts or updates any other value, so whatever combination a caller assigns is what gets
''' stored and serialized. DtoGUID, the IsInserted/HasChanges/IsDeleted flags and OriginalMod_DT
''' travel with the data for a save path to match, classify and concurrency-check the object, but
''' nothing in the class sets them by itself.
''' </summary>
<System.Serializable()> _
Public Class dtoPurchaseToolItemDtl

#Region " Member Variables "

    ' Note: These member variables should all be private with public Properties (below)
    Private m_PurchaseToolWarehouseDtls() As dtoPurchaseToolWarehouseDtl
    ''' <summary>
    ''' Both child arrays start as Nothing rather than empty, so code that loops over them has to
    ''' test for Nothing first. Under field-based serialization such as BinaryFormatter, the element
    ''' types must also be marked serializable, or serializing this object fails at run time.
    ''' </summary>
    Private m_PurchaseToolSalesDtls() As dtoPurchaseToolSaleDtl
    ''' <summary>
    ''' Keys and numbers use Nullable(Of Decimal) so a missing value stays Nothing instead of
    ''' becoming 0. VB arithmetic on them is lifted: with Order_Qty_NR = 3 and Reg_Price_NR =
    ''' Nothing, Order_Qty_NR * Reg_Price_NR is Nothing, not 0. Reading .Value on an empty one
    ''' throws InvalidOperationException.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' The *_YN fields are free-form strings: nothing here limits them to a set of values, trims
    ''' them or fixes their case, so code that tests them must match the exact text that was stored.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' Creation and modification stamps are never filled in by this class; they hold only what a
    ''' caller or loader assigns, and stay Nothing otherwise.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    Private m_Discontinued_YN As String
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Part_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' VendorPartNo is text while Part_ID is a nullable decimal; the two are stored separately and
    ''' neither setter reads or changes the other.
    ''' </summary>
    Private m_VendorPartNo As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Min_Qty_NR As Nullable(Of Decimal)
    Private m_Order_Qty_NR As Nullable(Of Decimal)
    Private m_Order_YN As String
    Private m_Order_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Name fields such as this one sit beside IDs with similar names (Vendor_ID, Mfg_ID, Color_ID,
    ''' Category_ID and others) but are stored on their own. Changing an ID does not refresh its
    ''' name, so the pair can disagree unless both are set together.
    ''' </summary>
    Private m_Vendor_Name_TX As String
    Private m_Custom_Name As String
    Private m_Dept As String
    Private m_Category_Name As String
    Private m_SubCategory_Name As String
    Private m_Item_Type_Name As String
    Private m_Mfg_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' ItemNum is kept apart from Item_ID; setting either leaves the other unchanged.
    ''' </summary>
    Private m_ItemNum As String
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Cat_Cost_NR As Nullable(Of Decimal)

    Private m_OriginalMod_DT As Nullable(Of Date)

    ' Use this to map from/to a corresponding dto on a web service for saving via a web service
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The three state flags start False explicitly and change only when assigned through their own
    ''' properties; no other setter in the class touches them.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    ''' <summary>
    ''' HasChanges is not raised by any setter here: after a caller sets Name_TX, for example,
    ''' HasChanges is still False until the caller sets it True itself.
    ''' </summary>
    Private m_HasChanges As Boolean = False
    ''' <summary>
    ''' IsDeleted is not checked against IsInserted or HasChanges, so all three can be True at once;
    ''' code reading the flags decides which one takes precedence.
    ''' </summary>
    Private m_IsDeleted As Boolean = False
#End Region

#Region " Properties "

    ''' <summary>
    ''' The getter and setter pass the array reference straight through with no copy, so changing an
    ''' element of the returned array changes what this object holds. Assigning a new array, or
    ''' Nothing, replaces the whole set of warehouse details at once.
    ''' </summary>
    Public Property PurchaseToolWarehouseDtls() As dtoPurchaseToolWarehouseDtl()
        Get
            Return m_PurchaseToolWarehouseDtls
        End Get
        Set(ByVal value As dtoPurchaseToolWarehouseDtl())
            m_PurchaseToolWarehouseDtls = value
        End Set
    End Property

    ''' <summary>
    ''' Same reference pass-through as PurchaseToolWarehouseDtls; the two arrays are independent and
    ''' may differ in length or be Nothing separately.
    ''' </summary>
    Public Property PurchaseToolSalesDtls() As dtoPurchaseToolSaleDtl()
        Get
            Return m_PurchaseToolSalesDtls
        End Get
        Set(ByVal value As dtoPurchaseToolSaleDtl())
            m_PurchaseToolSalesDtls = value
        End Set
    End Property

    ''' <summary>
    ''' No code in the class creates or changes this value, so it holds only what a caller assigns,
    ''' and it is carried along with every other field when the object is serialized.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Setting IsInserted does not require Item_ID to be Nothing, and assigning Item_ID does not
    ''' clear this flag; the two are never checked against each other.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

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

    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Desc_TX = value
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sub_Category_ID = value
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

    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Color_ID = value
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

    ''' <summary>
    ''' Unlike Ref_Unit_CD, which is a nullable decimal, Ref_Item_CD is held as a string, so the two
    ''' cannot be compared or assigned to one another without conversion.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Custom_ID = value
        End Set
    End Property

    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            m_Image_Url_TX = value
        End Set
    End Property

    ' no format specified
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property

    ' no format specified
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            m_Fract_YN = value
        End Set
    End Property

    ' no format specified
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property

    ' no format specified
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property

    ' no format specified
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            m_Variable_Weight_YN = value
        End Set
    End Property

    ' no format specified
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property

    ' no format specified
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            m_Rain_Check_YN = value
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
            ' Assigning Mod_DT leaves OriginalMod_DT untouched, which is what lets the two differ
            ' after an edit; copying Mod_DT into OriginalMod_DT at this point would erase that
            ' difference.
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

    ' no format specified
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Deposit_Item_ID = value
        End Set
    End Property

    ' no format specified
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            m_Discontinued_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Tax1_ID, Tax2_ID and Tax3_ID are three separate nullable slots; nothing orders them,
    ''' requires them to be filled from the first, or stops the same value appearing twice.
    ''' </summary>
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax1_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax1_ID = value
        End Set
    End Property

    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax2_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax2_ID = value
        End Set
    End Property

    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax3_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax3_ID = value
        End Set
    End Property

    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            Return m_Part_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Part_ID = value
        End Set
    End Property

    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)
            m_VendorPartNo = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_ID, VendorPartNo and Vendor_Name_TX are not validated against one another, so a
    ''' caller switching vendors has to update all three to keep them consistent.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Min_Qty_NR and Order_Qty_NR accept any Decimal, including zero and negatives. A lifted
    ''' comparison on an empty one yields Nothing: with Min_Qty_NR = Nothing, Min_Qty_NR &gt; 0 is
    ''' Nothing, which an If treats as False, so empty and zero behave alike in that test.
    ''' </summary>
    Public Property Min_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Min_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Min_Qty_NR = value
        End Set
    End Property

    Public Property Order_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Order_Qty_NR = value
        End Set
    End Property

    ' no format specified
    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(ByVal value As String)
            m_Order_YN = value
        End Set
    End Property

    Public Property Order_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Order_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Order_Item_ID = value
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

    Public Property Custom_Name() As String
        Get
            Return m_Custom_Name
        End Get
        Set(ByVal value As String)
            m_Custom_Name = value
        End Set
    End Property

    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category_Name() As String
        Get
            Return m_Category_Name
        End Get
        Set(ByVal value As String)
            m_Category_Name = value
        End Set
    End Property

    Public Property SubCategory_Name() As String
        Get
            Return m_SubCategory_Name
        End Get
        Set(ByVal value As String)
            m_SubCategory_Name = value
        End Set
    End Property

    Public Property Item_Type_Name() As String
        Get
            Return m_Item_Type_Name
        End Get
        Set(ByVal value As String)
            m_Item_Type_Name = value
        End Set
    End Property

    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Name_TX = value
        End Set
    End Property

    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            m_Color_Name_TX = value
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

    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            m_ItemNum = value
        End Set
    End Property

    ''' <summary>
    ''' Reg_Price_NR, Amnt_NR and Cat_Cost_NR are stored as given; none is derived from another or
    ''' rounded, so each keeps the full Decimal scale the source supplied.
    ''' </summary>
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Price_NR = value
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

    Public Property Cat_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cat_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cat_Cost_NR = value
        End Set
    End Property


    ''' <summary>
    ''' This field is set once the object is retrieved from the database.  It is initially set to the Mod_DT value
    ''' from the database and then should not be updated within the dto.  The data tier will evaluate this to detect
    ''' attempts by one user to update a record after another user has modified it.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            ' The setter has no guard, so the write-once rule above is kept only by callers. When
            ' comparing with Mod_DT, = on two Nullable dates returns Nothing if either is Nothing,
            ' which an If treats as False. Nullable.Equals treats two Nothing values as equal and
            ' a value against Nothing as unequal.
            m_OriginalMod_DT = Value
        End Set
    End Property

#End Region

End Class
