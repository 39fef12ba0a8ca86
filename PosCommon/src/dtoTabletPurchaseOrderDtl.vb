''' <summary>
''' DTO class for Tablet.PurchaseOrderDtl table
''' </summary>
<Serializable()>
Public Class dtoTabletPurchaseOrderDtl

    ''' <summary>
    ''' Dim at class level declares a Private field, so callers reach it only through the property.
    ''' Under the Serializable attribute, a field-based formatter writes the fields themselves,
    ''' keyed by their names. Renaming any m_ field therefore changes the serialized shape of the
    ''' class.
    ''' </summary>
    Dim m_PO_Detail_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.PO_Detail_ID
    ''' </summary>
    Public Property PO_Detail_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns the Nullable exactly as stored. When nothing was assigned, HasValue is
            ' False, which is a different state from a stored 0, so callers must test HasValue
            ' before reading Value.
            Return m_PO_Detail_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' No range or sign check is made here. A zero or negative id is kept as given, and
            ' assigning Nothing clears the value back to HasValue False.
            m_PO_Detail_ID = value
        End Set
    End Property

    ''' <summary>
    ''' PO_ID is held as a bare Decimal? with no link to any other object. Keeping it equal to the
    ''' owning order's PO_ID is left entirely to the code that fills this instance.
    ''' </summary>
    Dim m_PO_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.PO_ID
    ''' </summary>
    Public Property PO_ID() As System.Nullable(Of Decimal)
        Get
            Return m_PO_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_PO_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The class performs no lookup from Item_ID. The descriptive text fields further down
    ''' (Item_Desc_TX, Category_Name_Tx, Style_TX and so on) stay Nothing unless the caller fills
    ''' them separately.
    ''' </summary>
    Dim m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Item_ID
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Like every String field here, this starts as Nothing until assigned. No trimming, length
    ''' limit or format check is applied on the way in or out.
    ''' </summary>
    Dim m_Vendor_PartNo_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Vendor_PartNo_TX
    ''' </summary>
    Public Property Vendor_PartNo_TX() As String
        Get
            Return m_Vendor_PartNo_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_PartNo_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Item_Desc_TX does not touch Item_ID or any other field. Each setter in this class
    ''' writes only its own backing field.
    ''' </summary>
    Dim m_Item_Desc_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Item_Desc_TX
    ''' </summary>
    Public Property Item_Desc_TX() As String
        Get
            Return m_Item_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Item_Desc_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Warehouse_ID is stored independently of the warehouse DTO. Nothing here checks that a
    ''' matching warehouse exists.
    ''' </summary>
    Dim m_Warehouse_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Warehouse_ID
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Qty_NR and Cost_NR are kept separately, and no line total is computed here. A caller
    ''' multiplying Qty_NR 3 by Cost_NR 2.50 gets 7.50. Because VB lifts arithmetic over Nullable,
    ''' the product is Nothing if either operand is Nothing.
    ''' </summary>
    Dim m_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Qty_NR
    ''' </summary>
    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Cost_NR and Case_Cost_NR are unrelated fields. Assigning one never recalculates or
    ''' overwrites the other.
    ''' </summary>
    Dim m_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Cost_NR
    ''' </summary>
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    Dim m_Comments_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Comments_TX
    ''' </summary>
    Public Property Comments_TX() As String
        Get
            Return m_Comments_TX
        End Get
        Set(ByVal value As String)
            m_Comments_TX = value
        End Set
    End Property

    ''' <summary>
    ''' The DateTime is stored as assigned, including its Kind. No conversion between local time and
    ''' UTC happens in this class.
    ''' </summary>
    Dim m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Creat_DT
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_BY and Mod_BY accept any string, including Nothing. No setter fills them
    ''' automatically.
    ''' </summary>
    Dim m_Creat_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Creat_BY
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning Mod_DT leaves OriginalMod_DT unchanged, and the reverse also holds. Code that
    ''' needs both values must set each one explicitly.
    ''' </summary>
    Dim m_Mod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Mod_DT
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Dim m_Mod_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Mod_BY
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' The _YN fields accept any text at all. The class neither restricts them to particular
    ''' letters nor normalises their case.
    ''' </summary>
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Activ_YN
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Local_PO_Dtl_ID is a String, while PO_Detail_ID is a Decimal?. Neither is derived from the
    ''' other in this class.
    ''' </summary>
    Dim m_Local_PO_Dtl_ID As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Local_PO_Dtl_ID
    ''' </summary>
    Public Property Local_PO_Dtl_ID() As String
        Get
            Return m_Local_PO_Dtl_ID
        End Get
        Set(ByVal value As String)
            m_Local_PO_Dtl_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Case_Cost_NR, Case_Qty_NR and Case_NR are never combined here. Setting Case_Qty_NR 12 and
    ''' Case_Cost_NR 24 does not produce a unit Cost_NR of 2; any such division is the caller's job.
    ''' </summary>
    Dim m_Case_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Case_Cost_NR
    ''' </summary>
    Public Property Case_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Case_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Case_Cost_NR = value
        End Set
    End Property

    Dim m_Case_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Case_Qty_NR
    ''' </summary>
    Public Property Case_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Case_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Case_Qty_NR = value
        End Set
    End Property

    Dim m_Case_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Case_NR
    ''' </summary>
    Public Property Case_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Case_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Case_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Discontinued_YN is plain text with no effect on any other field of the instance.
    ''' </summary>
    Dim m_Discontinued_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Discontinued_YN
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            m_Discontinued_YN = value
        End Set
    End Property

    Dim m_Ref_Item_CD As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Ref_Item_CD
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    ''' <summary>
    ''' The category, department and colour names are held as text copies. No id for them is stored
    ''' or looked up in this class.
    ''' </summary>
    Dim m_Category_Name_Tx As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Category_Name_Tx
    ''' </summary>
    Public Property Category_Name_Tx() As String
        Get
            Return m_Category_Name_Tx
        End Get
        Set(ByVal value As String)
            m_Category_Name_Tx = value
        End Set
    End Property

    Dim m_Dept_Name_Tx As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Dept_Name_Tx
    ''' </summary>
    Public Property Dept_Name_Tx() As String
        Get
            Return m_Dept_Name_Tx
        End Get
        Set(ByVal value As String)
            m_Dept_Name_Tx = value
        End Set
    End Property

    Dim m_Color_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Color_Name_TX
    ''' </summary>
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            m_Color_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' ItemNum is a String and is separate from the Decimal? Item_ID. Changing one leaves the other
    ''' as it was.
    ''' </summary>
    Dim m_ItemNum As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.ItemNum
    ''' </summary>
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            m_ItemNum = value
        End Set
    End Property

    Dim m_Style_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Style_TX
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Dim m_Size_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Size_TX
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    Dim m_Vendor_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Vendor_Name_TX
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Mfg_ID is stored as given, with no cross-check against Vendor_Name_TX or any vendor record.
    ''' </summary>
    Dim m_Mfg_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.Mfg_ID
    ''' </summary>
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Only the caller decides when OriginalMod_DT is captured. The class never copies Mod_DT into
    ''' it.
    ''' </summary>
    Dim m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.PurchaseOrderDtl.OriginalMod_DT
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property


    ''' <summary>
    ''' DtoGUID is not mapped to a table column. The class never generates a value for it, so a
    ''' caller must assign one if instances need to be told apart.
    ''' </summary>
    Dim m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are Booleans that start False on construction. No data
    ''' setter above sets any of them, so changing Qty_NR, for example, leaves HasChanges False
    ''' unless the caller sets it.
    ''' </summary>
    Dim m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Dim m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            ' The three flags are independent. Setting IsDeleted True leaves IsInserted and
            ' HasChanges untouched, so all three can be True at once, and consumers must decide
            ' which one wins.
            m_HasChanges = value
        End Set
    End Property

    Dim m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
