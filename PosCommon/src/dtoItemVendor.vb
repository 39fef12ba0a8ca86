''' <summary>
''' Packages one item-vendor pairing: the vendor's part number and order quantities; the item's
''' descriptive attributes such as style, size, colour, unit, UPC and PLU; cost and amount figures;
''' manufacturer, category and department details; audit stamps; and change flags. All properties
''' are bare field accessors, so the object performs no lookup, calculation or validation and
''' returns what was last assigned. Related values arrive side by side, for example Vendor_ID with
''' Vendor_Name_TX and Mfg_ID with Mfg_Name_TX, and stay consistent only if the caller sets them
''' together. The class is Serializable with default field serialization, so its private field names
''' and types define the serialized shape.
''' </summary>
<Serializable()> _
Public Class dtoItemVendor

    ''' <summary>
    ''' Part_ID and VendorPartNo are independent: one is a nullable decimal key and the other free
    ''' text, and neither is derived from the other.
    ''' </summary>
    Private m_Part_ID As Nullable(Of Decimal)
    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            Return m_Part_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Part_ID = value
        End Set
    End Property

    Private m_VendorPartNo As String
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)
            m_VendorPartNo = value
        End Set
    End Property

    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Private m_Vendor_ID As Nullable(Of Decimal)
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Min_Qty_NR and Order_Qty_NR carry no ordering rule here, so an Order_Qty_NR of 5 alongside a
    ''' Min_Qty_NR of 10 is stored without complaint.
    ''' </summary>
    Private m_Min_Qty_NR As Nullable(Of Decimal)
    Public Property Min_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Min_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Min_Qty_NR = value
        End Set
    End Property

    Private m_Order_Qty_NR As Nullable(Of Decimal)
    Public Property Order_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Order_Qty_NR = value
        End Set
    End Property

    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Order_YN is an unchecked string and is not tied to Order_Item_ID; either can be set while
    ''' the other stays Nothing.
    ''' </summary>
    Private m_Order_YN As String
    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(ByVal value As String)
            m_Order_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Order_Item_ID is a nullable decimal key distinct from Item_ID, and the class does not
    ''' require the two to match.
    ''' </summary>
    Private m_Order_Item_ID As Nullable(Of Decimal)
    Public Property Order_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Order_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Order_Item_ID = value
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Private m_Style_TX As String
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Private m_Size_TX As String
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Color_ID is a nullable decimal and Color is separate text. The class keeps both without
    ''' relating them, so changing Color_ID leaves Color as it was.
    ''' </summary>
    Private m_Color_ID As Nullable(Of Decimal)
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Ref_Unit_CD holds a nullable decimal, not a code string, and Unit_Name_TX is not looked up
    ''' from it.
    ''' </summary>
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Unit_CD = value
        End Set
    End Property

    ''' <summary>
    ''' UPC_TX and PLU_TX are plain strings, so leading zeros, as in "0123", survive where a numeric
    ''' type would drop them.
    ''' </summary>
    Private m_UPC_TX As String
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property

    Private m_Color As String
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            m_Color = value
        End Set
    End Property

    Private m_Unit_Name_TX As String
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Amnt_NR and Cost_NR are independent decimals. No margin or markup is computed from them
    ''' here, so a cost of 4.00 against an amount of 3.00 is accepted as is.
    ''' </summary>
    Private m_Amnt_NR As Nullable(Of Decimal)
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    Private m_Cost_NR As Nullable(Of Decimal)
    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Mfg_ID travels with Mfg_Name_TX but is never used to fill it.
    ''' </summary>
    Private m_Mfg_ID As Nullable(Of Decimal)
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Private m_Mfg_Name_TX As String
    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Name_TX = value
        End Set
    End Property

    Private m_PLU_TX As String
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            m_PLU_TX = value
        End Set
    End Property

    ''' <summary>
    ''' CategoryName_TX has no matching category ID in this class, unlike Dept_Name_TX, which sits
    ''' next to Dept_ID and Dept_Num_ID; all three department fields are set independently.
    ''' </summary>
    Private m_CategoryName_TX As String
    Public Property CategoryName_TX() As String
        Get
            Return m_CategoryName_TX
        End Get
        Set(ByVal value As String)
            m_CategoryName_TX = value
        End Set
    End Property

    Private m_Dept_Name_TX As String
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
        End Set
    End Property

    Private m_Dept_ID As Nullable(Of Decimal)
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Private m_Dept_Num_ID As Nullable(Of Decimal)
    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_Num_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_Num_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Default_Vendor_YN is a per-row string with no check, so nothing here prevents several rows
    ''' for the same item from each carrying it set.
    ''' </summary>
    Private m_Default_Vendor_YN As String
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal value As String)
            m_Default_Vendor_YN = value
        End Set
    End Property

    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' This class never copies OriginalMod_DT from Mod_DT; a loader that wants them equal on read
    ''' must assign both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' No constructor sets DtoGUID, so it stays at the default Guid until a caller supplies one.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are plain flags that start False. No setter here
    ''' updates them, so they are independent of edits to other properties and may all be True at
    ''' once.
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
End Class
