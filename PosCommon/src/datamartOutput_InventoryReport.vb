' Holds the row shapes for inventory reports: seven serializable classes, each a flat set of
' private fields exposed through get/set properties that contain no logic. Nothing here computes,
' validates or converts. Callers set each property and read the same value back. Every class
' carries the same four bookkeeping members, a Guid and three Boolean flags, and no shown code
' reads or changes them, so their meaning comes only from callers. Numbers use Decimal? and dates
' use DateTime?, so an unset value stays Nothing instead of becoming zero or a default date.
Imports Microsoft.VisualBasic
Imports System.ComponentModel

''' <summary>
''' Row for adjustment reporting that puts adjustment-level values (id, date, name, status) beside
''' one item's number, name, style, size, colour, quantity, cost, reason, location and warehouse.
''' Because the class is marked Serializable, formatters that honour the attribute store the private
''' fields, not the properties. Renaming or retyping a field therefore changes the stored shape even
''' when the property keeps its name.
''' </summary>
<Serializable> _
Public Class dtoV_InventoryAdjustmentReport
    ''' <summary>
    ''' The type is Decimal? rather than Decimal, so a row with no id keeps Nothing. Callers must
    ''' test HasValue or use GetValueOrDefault before using it as a key or in arithmetic, because
    ''' reading .Value on Nothing throws.
    ''' </summary>
    Private m_Inventory_Adjust_ID As Decimal?
    ''' <summary>
    ''' Stored separately from m_OriginalInventory_Adjust_DT further down. No member copies one into
    ''' the other, so each must be assigned on its own.
    ''' </summary>
    Private m_Inventory_Adjust_DT As DateTime?
    Private m_adjustment_name_tx As String
    Private m_Status As String
    Private m_ItemNum As String
    Private m_item_name_tx As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' Quantity and cost are independent nullable values and no extended amount is stored. A caller
    ''' wanting cost times quantity computes it. VB lifted arithmetic propagates Nothing: for
    ''' example, 3D * a Nothing cost gives Nothing, not 0.
    ''' </summary>
    Private m_Qty_NR As Decimal?
    Private m_Cost_NR As Decimal?
    Private m_reason_tx As String
    Private m_Location_Name_TX As String
    Private m_Warehouse_Name_TX As String
    Private m_OriginalInventory_Adjust_DT As DateTime?
    ''' <summary>
    ''' DtoGUID and the three flags that follow repeat in every class of this file. No shown code
    ''' assigns them, so a new instance starts with the default Guid and all three flags False until
    ''' a caller sets them.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three flags are separate Booleans with no rule linking them. Setting IsDeleted does not
    ''' clear IsInserted, and changing a data property does not set HasChanges. Anything that
    ''' depends on these flags must maintain them itself.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Plain pass-through with no generation step. Two fresh instances report the same DtoGUID
    ''' until callers assign distinct values, so it cannot tell rows apart by itself.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No setter in this class raises this flag. For example, assigning Qty_NR = 5 leaves
    ''' HasChanges False unless the caller also sets HasChanges = True.
    ''' </summary>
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

    ''' <summary>
    ''' The setter writes Value while the parameter is declared value. VB identifiers are
    ''' case-insensitive, so both spellings name the same parameter, and the same holds for every
    ''' setter below that capitalises it.
    ''' </summary>
    Public Property Inventory_Adjust_ID() As Decimal?
        Get
            Return m_Inventory_Adjust_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_Adjust_ID = Value
        End Set
    End Property
    Public Property Inventory_Adjust_DT() As DateTime?
        Get
            Return m_Inventory_Adjust_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Inventory_Adjust_DT = Value
        End Set
    End Property
    Public Property adjustment_name_tx() As String
        Get
            Return m_adjustment_name_tx
        End Get
        Set(ByVal value As String)
            m_adjustment_name_tx = Value
        End Set
    End Property
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = Value
        End Set
    End Property
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            m_ItemNum = Value
        End Set
    End Property
    Public Property item_name_tx() As String
        Get
            Return m_item_name_tx
        End Get
        Set(ByVal value As String)
            m_item_name_tx = Value
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = Value
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = Value
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            m_Color_Name_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' Accepts any Decimal? including negatives and Nothing. The class imposes no sign or range, so
    ''' a reducing adjustment and an increasing one are stored the same way, and their meaning rests
    ''' with whoever fills the row.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Qty_NR = Value
        End Set
    End Property
    Public Property Cost_NR() As Decimal?
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Cost_NR = Value
        End Set
    End Property
    Public Property reason_tx() As String
        Get
            Return m_reason_tx
        End Get
        Set(ByVal value As String)
            m_reason_tx = Value
        End Set
    End Property
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            m_Location_Name_TX = Value
        End Set
    End Property
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept independent of Inventory_Adjust_DT, and no rule says the two agree. Comparing two
    ''' DateTime? values where either is Nothing gives Nothing, which an If treats as False. So a
    ''' test like OriginalInventory_Adjust_DT &lt;&gt; Inventory_Adjust_DT skips rows where one date
    ''' is missing.
    ''' </summary>
    Public Property OriginalInventory_Adjust_DT() As DateTime?
        Get
            Return m_OriginalInventory_Adjust_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalInventory_Adjust_DT = Value
        End Set
    End Property
End Class
''' <summary>
''' Smaller row holding one adjustment cost figure with its reference code, name, warehouse name and
''' id, and date. It has no item-level fields, unlike dtoV_InventoryAdjustmentReport, so it cannot
''' be filled from or converted to that class without dropping or inventing values.
''' </summary>
<Serializable> _
Public Class dtoV_InventoryAdjustSummaryReport
    ''' <summary>
    ''' Nullable, so an absent cost stays Nothing. Totalling rows with + propagates it: 10.5 +
    ''' Nothing + 4 gives Nothing. Callers that sum these rows must use GetValueOrDefault or skip
    ''' empty values to get 14.5.
    ''' </summary>
    Private m_Adjust_Cost_Nr As Decimal?
    Private m_Ref_Adjust_CD As String
    Private m_Name_TX As String
    Private m_Warehouse_Name_TX As String
    Private m_Inventory_Adjust_DT As DateTime?
    ''' <summary>
    ''' The warehouse appears both as this id and as m_Warehouse_Name_TX. Nothing keeps the pair
    ''' consistent, so code that changes one must change the other.
    ''' </summary>
    Private m_Warehouse_ID As Decimal?
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The same independent bookkeeping flags as the other classes. Their default False values mean
    ''' a row built only from data properties looks neither inserted, changed nor deleted.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    Public Property Adjust_Cost_Nr() As Decimal?
        Get
            Return m_Adjust_Cost_Nr
        End Get
        Set(ByVal value As Decimal?)
            m_Adjust_Cost_Nr = Value
        End Set
    End Property
    ''' <summary>
    ''' A free string with no check against any list of codes. Any text, including Nothing, is
    ''' stored as given.
    ''' </summary>
    Public Property Ref_Adjust_CD() As String
        Get
            Return m_Ref_Adjust_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Adjust_CD = Value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = Value
        End Set
    End Property
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = Value
        End Set
    End Property
    Public Property Inventory_Adjust_DT() As DateTime?
        Get
            Return m_Inventory_Adjust_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Inventory_Adjust_DT = Value
        End Set
    End Property
    Public Property Warehouse_ID() As Decimal?
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Warehouse_ID = Value
        End Set
    End Property
End Class
''' <summary>
''' Four data values, a nullable amount, a name, a date and a reason, plus the shared bookkeeping
''' members. It is the narrowest row in the file.
''' </summary>
<Serializable> _
Public Class dtoV_InventoryChangeByAccountSetReport

    ''' <summary>
    ''' Backing field for the property named Value, whose setter parameter has the same spelling
    ''' apart from case. See that setter for how the name clash resolves.
    ''' </summary>
    Private m_Value As Decimal?
    Private m_name_tx As String
    Private m_dt As DateTime?
    Private m_Reason As String


    ''' <summary>
    ''' The bookkeeping members sit after the data fields here, as in the other classes. Their order
    ''' matters only to formatters that record field layout, not to VB callers.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    ''' <summary>
    ''' Inside the setter the parameter value shadows the property Value, because VB ignores case,
    ''' so m_Value = value assigns the incoming argument. If the parameter were renamed without
    ''' updating the body, value would refer to the property and the setter would assign m_Value to
    ''' itself.
    ''' </summary>
    Public Property Value() As Decimal?
        Get
            Return m_Value
        End Get
        Set(ByVal value As Decimal?)
            m_Value = value
        End Set
    End Property
    Public Property name_tx() As String
        Get
            Return m_name_tx
        End Get
        Set(ByVal value As String)
            m_name_tx = value
        End Set
    End Property
    ''' <summary>
    ''' The property is named dt in lower case. VB callers may write it in any case, but reflection
    ''' lookups by name are case-sensitive by default, so code that binds by name must use this
    ''' exact spelling.
    ''' </summary>
    Public Property dt() As DateTime?
        Get
            Return m_dt
        End Get
        Set(ByVal value As DateTime?)
            m_dt = value
        End Set
    End Property
    Public Property Reason() As String
        Get
            Return m_Reason
        End Get
        Set(ByVal value As String)
            m_Reason = value
        End Set
    End Property

End Class
''' <summary>
''' The widest row in the file. It holds count-level values (name, status code and status text,
''' count date, count and detail ids) together with item, department, category and manufacturer
''' details, current stock figures, creation data and an active marker.
''' </summary>
<Serializable> _
Public Class dtoV_InventoryCountReport
    Private m_Name_TX As String
    ''' <summary>
    ''' A status code string and a separate Status string are both kept. No mapping between them
    ''' exists in this class, so each must be filled on its own and they can disagree.
    ''' </summary>
    Private m_Ref_Count_Sts_CD As String
    Private m_Inventory_Count_DT As DateTime?
    Private m_Status As String
    Private m_Dept_ID As Decimal?
    Private m_Cat_Name_TX As String
    Private m_Dept_Name_TX As String
    Private m_UPC_TX As String
    ''' <summary>
    ''' Current stock and its own date sit beside the counted Qty_NR. The class computes no
    ''' difference. A variance such as counted 8 against current 10, giving -2, is left to the
    ''' caller, and it yields Nothing if either side is Nothing.
    ''' </summary>
    Private m_Current_Inventory_NR As Decimal?
    Private m_Current_Inventory_DT As DateTime?
    ''' <summary>
    ''' The detail id and the count id are separate nullable values. Nothing here ties a detail id
    ''' to its count id, so grouping rows by count relies on the caller filling both.
    ''' </summary>
    Private m_Inventory_Count_Dtl_ID As Decimal?
    Private m_Inventory_Count_ID As Decimal?
    Private m_Qty_NR As Decimal?
    ''' <summary>
    ''' Cost_NR and Amnt_NR are stored separately. No relation such as Amnt_NR = Qty_NR * Cost_NR is
    ''' enforced, so with Qty_NR 4 and Cost_NR 2.5 the class will still hold whatever Amnt_NR it is
    ''' given.
    ''' </summary>
    Private m_Cost_NR As Decimal?
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    ''' <summary>
    ''' A string rather than a Boolean, accepting any text or Nothing. Tests on it depend on the
    ''' exact stored text, and case and spacing are not normalised here.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Item_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    ''' <summary>
    ''' Typed Decimal? while Ref_Item_CD and Ref_Count_Sts_CD are strings. Code that handles every
    ''' Ref_..._CD field alike must convert this one, and comparisons against it are numeric.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Ref_Item_CD As String
    Private m_Item_Name_TX As String
    Private m_Category_ID As Decimal?
    Private m_Mfg_Name_TX As String
    Private m_Amnt_NR As Decimal?

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Same pass-through as in the other classes. Serialization carries whatever Guid the caller
    ''' assigned, and the class never replaces it.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = Value
        End Set
    End Property

    Public Property Ref_Count_Sts_CD() As String
        Get
            Return m_Ref_Count_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Count_Sts_CD = value
        End Set
    End Property

    Public Property Inventory_Count_DT() As DateTime?
        Get
            Return m_Inventory_Count_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Inventory_Count_DT = value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal value As String)
            m_Status = value
        End Set
    End Property

    Public Property Dept_ID() As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property

    Public Property Cat_Name_TX() As String
        Get
            Return m_Cat_Name_TX
        End Get
        Set(ByVal value As String)
            m_Cat_Name_TX = value
        End Set
    End Property

    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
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

    Public Property Current_Inventory_NR() As Decimal?
        Get
            Return m_Current_Inventory_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Current_Inventory_NR = value
        End Set
    End Property

    Public Property Current_Inventory_DT() As DateTime?
        Get
            Return m_Current_Inventory_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Current_Inventory_DT = value
        End Set
    End Property

    Public Property Inventory_Count_Dtl_ID() As Decimal?
        Get
            Return m_Inventory_Count_Dtl_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_Count_Dtl_ID = value
        End Set
    End Property

    Public Property Inventory_Count_ID() As Decimal?
        Get
            Return m_Inventory_Count_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_Count_ID = value
        End Set
    End Property

    Public Property Qty_NR() As Decimal?
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Qty_NR = value
        End Set
    End Property

    Public Property Cost_NR() As Decimal?
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Cost_NR = value
        End Set
    End Property

    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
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

    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Item_Name_TX = value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Category_ID = value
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

    Public Property Amnt_NR() As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

End Class
''' <summary>
''' Row combining an item with an expiration date, department, category, manufacturer, vendor,
''' warehouse and location, UPC, two prices and several quantity and value figures. All are
''' independent nullable values with no derived members.
''' </summary>
<Serializable> _
Public Class dtoV_InventoryExpirationReport

    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Dept_ID As Decimal?
    Private m_Dept_Name_TX As String
    Private m_Category_ID As Decimal?
    Private m_Category_Name_TX As String
    Private m_Mfg_ID As Decimal?
    Private m_Mfg_Name_TX As String
    Private m_Vendor_ID As Decimal?
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' A string, not a Boolean, stored as given. Deciding which vendor is the default depends on
    ''' the exact text a caller puts here.
    ''' </summary>
    Private m_Default_Vendor_YN As String
    Private m_VendorPartNo As String
    ''' <summary>
    ''' Nullable, so an item without an expiry keeps Nothing. A filter written as Product_Exp_DT
    ''' &lt; Today yields Nothing for such rows, which If treats as False, so they drop out of an
    ''' expiry check instead of raising an error.
    ''' </summary>
    Private m_Product_Exp_DT As DateTime?
    Private m_Warehouse_Name_TX As String
    ''' <summary>
    ''' The warehouse id and the warehouse location id are both kept, each beside its own name
    ''' field. Nothing checks that a location belongs to the warehouse on the same row.
    ''' </summary>
    Private m_Warehouse_ID As Decimal?
    Private m_Warehouse_Location_ID As Decimal?
    Private m_Location_Name_TX As String
    ''' <summary>
    ''' Qty_NR, Inventory and Location_Qty_NR are three separate quantities. The class neither sums
    ''' nor compares them. For example, Location_Qty_NR 4 against Inventory 10 is stored as given,
    ''' with no rule that one bounds the other.
    ''' </summary>
    Private m_Qty_NR As Decimal?
    Private m_Inventory As Decimal?
    ''' <summary>
    ''' Value_NR, Reg_Price_NR and Current_Price_NR are stored independently. No value here is
    ''' derived from a quantity times a price, so changing Qty_NR leaves Value_NR untouched.
    ''' </summary>
    Private m_Value_NR As Decimal?
    Private m_UPC_TX As String
    Private m_Reg_Price_NR As Decimal?
    Private m_Current_Price_NR As Decimal?
    Private m_Location_Qty_NR As Decimal?

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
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

    Public Property Dept_ID() As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property

    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Category_ID = value
        End Set
    End Property

    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            m_Category_Name_TX = value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_ID = value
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

    Public Property Vendor_ID() As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Vendor_ID = value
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

    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal value As String)
            m_Default_Vendor_YN = value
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
    ''' Plain pass-through. Any date ordering or expiry window belongs to the caller, since the
    ''' setter accepts past, future or Nothing alike.
    ''' </summary>
    Public Property Product_Exp_DT() As DateTime?
        Get
            Return m_Product_Exp_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Product_Exp_DT = value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    Public Property Warehouse_ID() As Decimal?
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Warehouse_Location_ID() As Decimal?
        Get
            Return m_Warehouse_Location_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Warehouse_Location_ID = value
        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            m_Location_Name_TX = value
        End Set
    End Property

    Public Property Qty_NR() As Decimal?
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Qty_NR = value
        End Set
    End Property

    Public Property Inventory() As Decimal?
        Get
            Return m_Inventory
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory = value
        End Set
    End Property

    Public Property Value_NR() As Decimal?
        Get
            Return m_Value_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Value_NR = value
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

    Public Property Reg_Price_NR() As Decimal?
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Reg_Price_NR = value
        End Set
    End Property

    Public Property Current_Price_NR() As Decimal?
        Get
            Return m_Current_Price_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Current_Price_NR = value
        End Set
    End Property

    Public Property Location_Qty_NR() As Decimal?
        Get
            Return m_Location_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Location_Qty_NR = value
        End Set
    End Property

End Class
''' <summary>
''' Row placing an item in a storage slot. It holds item, category, sub-category, department, unit,
''' colour and manufacturer details, stock quantity, value and selling price, then row, level and
''' bin ids and names, a bin type, and a warehouse location id and name.
''' </summary>
<Serializable> _
Public Class dtoV_InventoryItemsByLocation
    Private m_Item_ID As Decimal?
    Private m_Category_ID As Decimal?
    ''' <summary>
    ''' Colour is held as this id and separately as m_color_name_tx further down. No lookup connects
    ''' them, so both must be set together.
    ''' </summary>
    Private m_Color_ID As Decimal?
    Private m_Name_TX As String
    Private m_Mfg_ID As Decimal?
    ''' <summary>
    ''' Typed Decimal? here while the bin type code m_Ref_Bin_Type_CD is a string. Code mapping
    ''' codes generically must treat the two differently.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Size_TX As String
    Private m_Style_TX As String
    Private m_Sub_Category_ID As Decimal?
    Private m_Dept_ID As Decimal?
    Private m_Category_Name_Tx As String
    Private m_Dept_Name_Tx As String
    ''' <summary>
    ''' Value, quantity and selling price are independent. The class does not derive Value_Nr from
    ''' Qty_Nr and Sell_Price_Nr, so with Qty_Nr 3 and Sell_Price_Nr 2 it still holds whatever
    ''' Value_Nr it was given.
    ''' </summary>
    Private m_Value_Nr As Decimal?
    Private m_Qty_Nr As Decimal?
    Private m_SubCategory_Name_Tx As String
    Private m_Unit_Name_TX As String
    Private m_Warehouse_ID As Decimal?
    Private m_Warehouse_Name_TX As String
    Private m_Mfg_Name_Tx As String
    Private m_ItemNo As String
    Private m_color_name_tx As String
    Private m_Sell_Price_Nr As Decimal?

    ''' <summary>
    ''' Row, level and bin each come as an id plus a name. These are plain pairs with no lookup, so
    ''' changing an id does not update its name, and a slot path shown to users depends on callers
    ''' filling all six.
    ''' </summary>
    Private m_Loc_Row_ID As Decimal?
    Private m_Loc_Row_Name_Tx As String
    Private m_Loc_Level_ID As Decimal?
    Private m_Loc_Level_Name_Tx As String
    Private m_Loc_Bin_ID As Decimal?
    Private m_Loc_Bin_Name_Tx As String
    ''' <summary>
    ''' The bin type is a code string plus a display name. As with the other pairs, nothing keeps
    ''' them matched.
    ''' </summary>
    Private m_Ref_Bin_Type_CD As String
    Private m_Ref_Bin_Type_Name_TX As String

    ''' <summary>
    ''' The warehouse location is kept beside, not derived from, the row, level and bin fields. A
    ''' row can carry a location id with no slot ids, or the reverse.
    ''' </summary>
    Private m_Warehouse_Location_ID As Decimal?
    Private m_Location_Name_TX As String

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    ''' <summary>
    ''' The parameter is declared Value in this class. It is the same identifier as value because VB
    ''' ignores case, so the assignment stores the argument.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Item_ID = Value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Category_ID = Value
        End Set
    End Property

    Public Property Color_ID() As Decimal?
        Get
            Return m_Color_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Color_ID = Value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Mfg_ID = Value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal Value As Decimal?)
            m_Ref_Unit_CD = Value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            m_Size_TX = Value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            m_Style_TX = Value
        End Set
    End Property

    Public Property Sub_Category_ID() As Decimal?
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Sub_Category_ID = Value
        End Set
    End Property

    Public Property Dept_ID() As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Dept_ID = Value
        End Set
    End Property

    Public Property Category_Name_Tx() As String
        Get
            Return m_Category_Name_Tx
        End Get
        Set(ByVal Value As String)
            m_Category_Name_Tx = Value
        End Set
    End Property

    Public Property Dept_Name_Tx() As String
        Get
            Return m_Dept_Name_Tx
        End Get
        Set(ByVal Value As String)
            m_Dept_Name_Tx = Value
        End Set
    End Property

    Public Property Value_Nr() As Decimal?
        Get
            Return m_Value_Nr
        End Get
        Set(ByVal Value As Decimal?)
            m_Value_Nr = Value
        End Set
    End Property

    Public Property Qty_Nr() As Decimal?
        Get
            Return m_Qty_Nr
        End Get
        Set(ByVal Value As Decimal?)
            m_Qty_Nr = Value
        End Set
    End Property

    Public Property SubCategory_Name_Tx() As String
        Get
            Return m_SubCategory_Name_Tx
        End Get
        Set(ByVal Value As String)
            m_SubCategory_Name_Tx = Value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Unit_Name_TX = Value
        End Set
    End Property

    Public Property Warehouse_ID() As Decimal?
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Warehouse_ID = Value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Warehouse_Name_TX = Value
        End Set
    End Property

    Public Property Mfg_Name_Tx() As String
        Get
            Return m_Mfg_Name_Tx
        End Get
        Set(ByVal Value As String)
            m_Mfg_Name_Tx = Value
        End Set
    End Property

    Public Property ItemNo() As String
        Get
            Return m_ItemNo
        End Get
        Set(ByVal Value As String)
            m_ItemNo = Value
        End Set
    End Property

    ''' <summary>
    ''' Lower-case property name. VB callers are unaffected, but name-based binding through
    ''' reflection sees color_name_tx exactly as spelled, distinct from the Color_Name_TX spelling
    ''' used in other classes here.
    ''' </summary>
    Public Property color_name_tx() As String
        Get
            Return m_color_name_tx
        End Get
        Set(ByVal Value As String)
            m_color_name_tx = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable price with no range check. Zero, negative and Nothing are all stored as given.
    ''' </summary>
    Public Property Sell_Price_Nr() As Decimal?
        Get
            Return m_Sell_Price_Nr
        End Get
        Set(ByVal Value As Decimal?)
            m_Sell_Price_Nr = Value
        End Set
    End Property

    Public Property Loc_Row_ID() As Decimal?
        Get
            Return m_Loc_Row_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Loc_Row_ID = Value
        End Set
    End Property

    Public Property Loc_Row_Name_Tx() As String
        Get
            Return m_Loc_Row_Name_Tx
        End Get
        Set(ByVal Value As String)
            m_Loc_Row_Name_Tx = Value
        End Set
    End Property

    Public Property Loc_Level_ID() As Decimal?
        Get
            Return m_Loc_Level_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Loc_Level_ID = Value
        End Set
    End Property
    Public Property Loc_Level_Name_Tx() As String
        Get
            Return m_Loc_Level_Name_Tx
        End Get
        Set(ByVal Value As String)
            m_Loc_Level_Name_Tx = Value
        End Set
    End Property
    Public Property Loc_Bin_ID() As Decimal?
        Get
            Return m_Loc_Bin_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Loc_Bin_ID = Value
        End Set
    End Property

    Public Property Loc_Bin_Name_Tx() As String
        Get
            Return m_Loc_Bin_Name_Tx
        End Get
        Set(ByVal Value As String)
            m_Loc_Bin_Name_Tx = Value
        End Set
    End Property
    Public Property Ref_Bin_Type_CD() As String
        Get
            Return m_Ref_Bin_Type_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Bin_Type_CD = Value
        End Set
    End Property
    Public Property Ref_Bin_Type_Name_TX() As String
        Get
            Return m_Ref_Bin_Type_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Ref_Bin_Type_Name_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Pass-through for the location id. Setting it does not change Location_Name_TX or any of the
    ''' slot fields.
    ''' </summary>
    Public Property Warehouse_Location_ID() As Decimal?
        Get
            Return m_Warehouse_Location_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Warehouse_Location_ID = value
        End Set
    End Property

    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            m_Location_Name_TX = value
        End Set
    End Property

End Class
''' <summary>
''' Row for received inventory that joins vendor, item, category, department, purchase order number,
''' account set and receive status with the received quantity, amount and receive date and id.
''' </summary>
<Serializable> _
Public Class dtoV_InventoryItemsReceivingReport
    Private m_Vendor_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' Amount and quantity are stored separately. Nothing derives one from the other, so a per-unit
    ''' figure such as Amnt_Nr 20 over Qty_Nr 4 giving 5 is the caller's task, and dividing by a
    ''' zero Qty_Nr raises an error in Decimal arithmetic.
    ''' </summary>
    Private m_Amnt_Nr As Decimal?
    Private m_Inventory_Receive_DT As DateTime?
    Private m_UPC_TX As String
    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Size_TX As String
    Private m_Style_TX As String
    Private m_VendorPartNo As String
    Private m_Mfg_Name_TX As String
    Private m_Qty_Nr As Decimal?
    Private m_Category_ID As Decimal?
    ''' <summary>
    ''' The name fields here are Category and Dept rather than the *_Name_TX pattern used elsewhere
    ''' in the file. Code that maps columns by name across these classes must handle these two
    ''' separately.
    ''' </summary>
    Private m_Category As String
    Private m_Dept_ID As Decimal?
    Private m_Dept As String
    Private m_PO_No_TX As String
    ''' <summary>
    ''' The account set is an id with its own name in m_Account_Name_TX. The pair is not linked by
    ''' any code here.
    ''' </summary>
    Private m_Account_Set_ID As Decimal?
    Private m_Account_Name_TX As String
    ''' <summary>
    ''' A free string status code stored as given, with no check against a list. Tests on it depend
    ''' on the exact text.
    ''' </summary>
    Private m_Ref_Receive_Sts_CD As String
    ''' <summary>
    ''' Receive id and receive date are independent nullable values. A row may carry either without
    ''' the other, so grouping by receipt relies on callers filling Inventory_Receive_ID.
    ''' </summary>
    Private m_Inventory_Receive_ID As Decimal?

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    Public Property Vendor_ID() As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Vendor_ID = Value
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Vendor_Name_TX = Value
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Color_Name_TX = Value
        End Set
    End Property
    Public Property Amnt_Nr() As Decimal?
        Get
            Return m_Amnt_Nr
        End Get
        Set(ByVal Value As Decimal?)
            m_Amnt_Nr = Value
        End Set
    End Property
    Public Property Inventory_Receive_DT() As DateTime?
        Get
            Return m_Inventory_Receive_DT
        End Get
        Set(ByVal Value As DateTime?)
            m_Inventory_Receive_DT = Value
        End Set
    End Property
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            m_UPC_TX = Value
        End Set
    End Property
    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Item_ID = Value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            m_Size_TX = Value
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            m_Style_TX = Value
        End Set
    End Property
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            m_VendorPartNo = Value
        End Set
    End Property
    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Mfg_Name_TX = Value
        End Set
    End Property
    Public Property Qty_Nr() As Decimal?
        Get
            Return m_Qty_Nr
        End Get
        Set(ByVal Value As Decimal?)
            m_Qty_Nr = Value
        End Set
    End Property
    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Category_ID = Value
        End Set
    End Property
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal Value As String)
            m_Category = Value
        End Set
    End Property
    Public Property Dept_ID() As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Dept_ID = Value
        End Set
    End Property
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal Value As String)
            m_Dept = Value
        End Set
    End Property
    ''' <summary>
    ''' Purchase order number kept as a string, so leading zeros or letters are preserved. Sorting
    ''' by it is textual, for example "10" before "9".
    ''' </summary>
    Public Property PO_No_TX() As String
        Get
            Return m_PO_No_TX
        End Get
        Set(ByVal Value As String)
            m_PO_No_TX = Value
        End Set
    End Property
    Public Property Account_Set_ID() As Decimal?
        Get
            Return m_Account_Set_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Account_Set_ID = Value
        End Set
    End Property
    Public Property Account_Name_TX() As String
        Get
            Return m_Account_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Account_Name_TX = Value
        End Set
    End Property
    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Receive_Sts_CD = Value
        End Set
    End Property
    ''' <summary>
    ''' The last property of the file, and plain like the rest. Adding a property to this row means
    ''' adding both a private field, which changes the serialized shape, and the matching get/set
    ''' pair.
    ''' </summary>
    Public Property Inventory_Receive_ID() As Decimal?
        Get
            Return m_Inventory_Receive_ID
        End Get
        Set(ByVal Value As Decimal?)
            m_Inventory_Receive_ID = Value
        End Set
    End Property
End Class
