Imports System
Imports System.Data.SqlClient

''' <summary>
''' Serializable record for one inventory count line. Its private fields are what runtime
''' serialization writes, so renaming one changes the serialized form.
''' </summary>
<Serializable> Public Class dtoInventoryCountDtl

    ''' <summary>
    ''' IDs are Nullable(Of Decimal). A new line holds Nothing until an ID is assigned.
    ''' </summary>
    Private m_Inventory_Count_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Inventory_Count_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Style_TX, Size_TX, Name_TX, Vendor_Name_TX and the other descriptive fields are stored
    ''' beside Item_ID and are never looked up or refreshed from it. After Item_ID changes, they
    ''' keep whatever values the caller last assigned.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The counted quantity and Current_Inventory_NR are stored independently. No difference
    ''' between them is computed or kept here.
    ''' </summary>
    Private m_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' No extended cost is kept. A caller computing Qty_NR * Cost_NR gets, for example, 12 * 2.50 =
    ''' 30.00. If either operand is Nothing, VB's lifted multiplication gives Nothing rather than
    ''' zero.
    ''' </summary>
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Location_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Audit dates and names start as Nothing. The class never stamps the current time or user, so
    ''' callers fill Creat_DT, Creat_BY, Mod_DT and Mod_BY themselves.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Activ_YN, like the other _YN fields, takes any string or Nothing. Code reading it must
    ''' handle unexpected text and mixed case, as well as Nothing.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' ItemNum is a String held apart from the Decimal Item_ID, and nothing checks that the two
    ''' refer to the same item.
    ''' </summary>
    Private m_ItemNum As String
    ''' <summary>
    ''' Ref_Unit_CD is a nullable Decimal while Ref_Item_CD is a String. The two codes cannot be
    ''' compared or assigned to one another without a conversion.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Expiry is optional. Nothing here orders it against any other date.
    ''' </summary>
    Private m_Product_Exp_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' The on-hand figure and its date are separate fields, and the class never sets one from
    ''' the other. For example, Qty_NR 12 with Current_Inventory_NR 15 gives Qty_NR -
    ''' Current_Inventory_NR = -3. If either value is Nothing, the result is Nothing.
    ''' </summary>
    Private m_Current_Inventory_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Setting Current_Inventory_NR does not set this date. A caller updating the figure must
    ''' update the date as well for the two to match.
    ''' </summary>
    Private m_Current_Inventory_DT As System.Nullable(Of DateTime)
    Private m_Serial_TX As String
    ''' <summary>
    ''' Diff_Serial_TX is free text alongside Serial_TX. No comparison between them happens in
    ''' this class.
    ''' </summary>
    Private m_Diff_Serial_TX As String
    ''' <summary>
    ''' String flag with no validation.
    ''' </summary>
    Private m_Discontinued_YN As String
    ''' <summary>
    ''' Qty_Sold_NR is held apart from Qty_NR and Current_Inventory_NR, and none of the three is
    ''' adjusted when another changes.
    ''' </summary>
    Private m_Qty_Sold_NR As System.Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' The lower-case name is part of the public property. Renaming it changes every caller and
    ''' the serialized field.
    ''' </summary>
    Private m_case_qty_nr As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Warehouse_ID and Location_ID are separate nullable IDs, with no check that one belongs to
    ''' the other.
    ''' </summary>
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Order_Multiplier_NR, Skid_Qty and case_qty_nr are never cross-checked, and zero or Nothing
    ''' is accepted for each. A caller dividing by one must guard against both cases, since Decimal
    ''' division by zero throws DivideByZeroException.
    ''' </summary>
    Private m_Order_Multiplier_NR As System.Nullable(Of Decimal)
    Private m_Skid_Qty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from Mod_DT, and neither setter updates the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Not assigned anywhere in this class. Callers set it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Independent flags starting False. Property setters never touch HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Boolean fields default to False on construction. A fresh instance therefore reads as not
    ''' inserted, unchanged and not deleted until a caller sets the flags.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Guid is a non-nullable structure, so unlike the ID properties it has no Nothing state that
    ''' would show it was never assigned. Runtime serialization writes its field along with the
    ''' others.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsInserted does not affect IsDeleted or HasChanges. All three may be True at once,
    ''' and callers decide what such a combination means.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Plain flag. Callers must set it after edits.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Only a marker. No values are cleared.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Every data property from here on is a plain pass-through. The setter stores the value as
    ''' given, with no range, format or Nothing check, and raises no flag.
    ''' </summary>
    Public Property Inventory_Count_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_Count_Dtl_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Assigning Nothing is accepted and returns the line to the unassigned-ID state
            ' described on its field.
            Me.m_Inventory_Count_Dtl_ID = value
        End Set
    End Property

    Public Property Inventory_Count_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Inventory_Count_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Inventory_Count_ID = value
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Negative and fractional quantities such as -1.5 are accepted, since Decimal holds both and
    ''' nothing here rejects them.
    ''' </summary>
    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Qty_NR = value
        End Set
    End Property

    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Cost_NR = value
        End Set
    End Property

    Public Property Location_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Location_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Location_ID = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    ''' <summary>
    ''' String properties default to Nothing, and setters store Nothing as given. Readers must check
    ''' before calling string methods such as Trim or Length on them.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' When comparing Mod_DT with OriginalMod_DT, VB's = operator on two Nullable(Of DateTime)
    ''' values yields Nothing if either side is Nothing, and an If treats that as False. So two
    ''' unset dates do not compare equal.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal value As String)
            Me.m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal value As String)
            Me.m_Size_TX = value
        End Set
    End Property

    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Mfg_ID = value
        End Set
    End Property

    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Color_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Color_Name_TX() As String
        Get
            Return Me.m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Color_Name_TX = value
        End Set
    End Property

    Public Property ItemNum() As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal value As String)
            Me.m_ItemNum = value
        End Set
    End Property

    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Product_Exp_DT accepts any DateTime, including one earlier than Creat_DT or
    ''' Current_Inventory_DT.
    ''' </summary>
    Public Property Product_Exp_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Product_Exp_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Product_Exp_DT = value
        End Set
    End Property

    Public Property Current_Inventory_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Current_Inventory_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' This setter leaves Qty_NR, Qty_Sold_NR and Current_Inventory_DT untouched.
            Me.m_Current_Inventory_NR = value
        End Set
    End Property

    Public Property Current_Inventory_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_Current_Inventory_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_Current_Inventory_DT = value
        End Set
    End Property

    Public Property Serial_TX() As String
        Get
            Return Me.m_Serial_TX
        End Get
        Set(ByVal value As String)
            ' Serial_TX is stored as given, with no trimming or case folding, so "A1" and "a1 "
            ' remain different values.
            Me.m_Serial_TX = value
        End Set
    End Property

    Public Property Diff_Serial_TX() As String
        Get
            Return Me.m_Diff_Serial_TX
        End Get
        Set(ByVal value As String)
            Me.m_Diff_Serial_TX = value
        End Set
    End Property

    Public Property Discontinued_YN() As String
        Get
            Return Me.m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            Me.m_Discontinued_YN = value
        End Set
    End Property

    Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_Sold_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Qty_Sold_NR = value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            Me.m_Ref_Item_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Type.GetProperty is case-sensitive by default, so name-based lookups must use this exact
    ''' lower-case spelling, even though VB source may write the name in any case.
    ''' </summary>
    Public Property case_qty_nr() As System.Nullable(Of Decimal)
        Get
            Return Me.m_case_qty_nr
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_case_qty_nr = value
        End Set
    End Property

    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Warehouse_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Warehouse_ID = value
        End Set
    End Property

    Public Property Order_Multiplier_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Order_Multiplier_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' A multiplier of zero or Nothing is stored without complaint. Any quantity a caller
            ' multiplies by it then becomes zero or Nothing respectively.
            Me.m_Order_Multiplier_NR = value
        End Set
    End Property

    Public Property Skid_Qty() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Skid_Qty
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Skid_Qty = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the separately kept modification date.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
