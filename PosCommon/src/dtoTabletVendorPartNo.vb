''' <summary>
''' DTO class for Tablet.VendorPartNo table
''' </summary>
<Serializable()>
Public Class dtoTabletVendorPartNo

    ''' <summary>
    ''' Dim at class level makes this a Private field. Under Serializable it is written by its field
    ''' name, and Part_ID with HasValue False is a separate state from Part_ID 0.
    ''' </summary>
    Dim m_Part_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Part_ID
    ''' </summary>
    Public Property Part_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Part_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Part_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The property VendorPartNo shares its name with the suffix of the class name, but it is just
    ''' a String column value. It is stored without trimming or a length check.
    ''' </summary>
    Dim m_VendorPartNo As String
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.VendorPartNo
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As String)
            m_VendorPartNo = value
        End Set
    End Property

    ''' <summary>
    ''' Item_ID and Order_Item_ID are separate fields. Setting one never fills in the other.
    ''' </summary>
    Dim m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Item_ID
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
    ''' Vendor_ID is not checked against Vendor_Name_TX, so the two can disagree if a caller sets
    ''' them from different sources.
    ''' </summary>
    Dim m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Vendor_ID
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Min_Qty_NR and Order_Qty_NR are never compared here. For example, a minimum of 10 with an
    ''' order quantity of 5 is accepted as is.
    ''' </summary>
    Dim m_Min_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Min_Qty_NR
    ''' </summary>
    Public Property Min_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Min_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Min_Qty_NR = value
        End Set
    End Property

    Dim m_Order_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Order_Qty_NR
    ''' </summary>
    Public Property Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Order_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Order_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT is stored exactly as assigned, with no conversion of its DateTime Kind.
    ''' </summary>
    Dim m_Creat_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Creat_DT
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Dim m_Creat_BY As String
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Creat_BY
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
    ''' Mod_DT does not update OriginalMod_DT, and the reverse also holds. Each must be set on its
    ''' own.
    ''' </summary>
    Dim m_Mod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Mod_DT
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
    ''' Corresponding DB column Tablet.VendorPartNo.Mod_BY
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
    ''' Activ_YN, Order_YN and Default_Vendor_YN are free strings. The class gives them no meaning
    ''' and does not restrict their values.
    ''' </summary>
    Dim m_Activ_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Activ_YN
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Dim m_Order_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Order_YN
    ''' </summary>
    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(ByVal value As String)
            m_Order_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_Name_TX is a text copy held alongside Vendor_ID. No lookup keeps the two in step.
    ''' </summary>
    Dim m_Vendor_Name_TX As String
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Vendor_Name_TX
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
    ''' Cost_NR is independent of Case_Cost_NR, Extra_Cost_NR, Freight_Cost_NR and Cost_Discount_NR.
    ''' No landed or net cost is computed in this class.
    ''' </summary>
    Dim m_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Cost_NR
    ''' </summary>
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Order_Item_ID is a separate Decimal?, with no rule tying it to Item_ID. It may be equal to
    ''' Item_ID, differ from it, or be Nothing.
    ''' </summary>
    Dim m_Order_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Order_Item_ID
    ''' </summary>
    Public Property Order_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Order_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Order_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' If a caller sums the cost fields, VB lifted addition gives Nothing as soon as one operand is
    ''' Nothing. For example, Cost_NR 10 plus Freight_Cost_NR Nothing yields Nothing, not 10.
    ''' </summary>
    Dim m_Extra_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Extra_Cost_NR
    ''' </summary>
    Public Property Extra_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Extra_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Extra_Cost_NR = value
        End Set
    End Property

    Dim m_Freight_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Freight_Cost_NR
    ''' </summary>
    Public Property Freight_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Freight_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Freight_Cost_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Cost_Discount_NR is kept as a raw number. The class does not apply it to Cost_NR or state
    ''' whether it is an amount or a percentage.
    ''' </summary>
    Dim m_Cost_Discount_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Cost_Discount_NR
    ''' </summary>
    Public Property Cost_Discount_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Cost_Discount_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cost_Discount_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Sugg_Price_NR and Sugg_Margin_NR are not derived from each other or from Cost_NR. Changing
    ''' one leaves the others as assigned.
    ''' </summary>
    Dim m_Sugg_Price_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Sugg_Price_NR
    ''' </summary>
    Public Property Sugg_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Sugg_Price_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sugg_Price_NR = value
        End Set
    End Property

    Dim m_Sugg_Margin_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Sugg_Margin_NR
    ''' </summary>
    Public Property Sugg_Margin_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Sugg_Margin_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sugg_Margin_NR = value
        End Set
    End Property

    ''' <summary>
    ''' The class does not ensure that only one vendor per Item_ID has Default_Vendor_YN set. That
    ''' rule, if needed, must be kept by the caller.
    ''' </summary>
    Dim m_Default_Vendor_YN As String
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Default_Vendor_YN
    ''' </summary>
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal value As String)
            m_Default_Vendor_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Case_Cost_NR is stored alone. Assigning it does not recalculate Cost_NR.
    ''' </summary>
    Dim m_Case_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.Case_Cost_NR
    ''' </summary>
    Public Property Case_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_Case_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Case_Cost_NR = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT changes only through its own setter. The class never copies Mod_DT into it.
    ''' </summary>
    Dim m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Corresponding DB column Tablet.VendorPartNo.OriginalMod_DT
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
    ''' DtoGUID has no table column and is never generated here. Callers assign it when they need to
    ''' identify an instance.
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
    ''' All three state flags start False, and no data setter changes them. Editing Cost_NR, for
    ''' instance, leaves HasChanges False until set explicitly.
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
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' IsDeleted is independent of IsInserted and HasChanges. Setting it does not reset the other
    ''' two.
    ''' </summary>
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
