' Represents one detail row carrying quantities, costs and descriptive fields, all nullable, as an
' object that raises change notifications. It also derives cost figures from those fields. Each
' stored field exists in three copies: the live value; a snapshot that BeginEdit takes and
' CancelEdit restores; and a baseline that AcceptChanges writes and the Original* properties
' expose. LoadDataFromDto pushes dto values through the property setters between StartDataLoad and
' EndDataLoad, then by default accepts them as the baseline. GetDto goes the other way, building a
' fresh dto from the live values and flagging it as inserted or changed. CancelEdit also removes a
' new row from its ParentList when one is set.
Imports GalriVik
Imports Newtonsoft.Json
Imports PosCommon

''' <summary>
''' Uses m_Editing, m_NewObject, IsInserted, HasChanges, IsDeleted, NotifyPropertyChanged and the
''' load helpers without declaring them in this class body, so they come from BaseBizDataObject's
''' side of the inheritance.
''' </summary>
Public Class MfgOrderDtl
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Assigns through the Activ_YN property rather than the field, so the setter's change rules
    ''' apply: a notification is raised unless the field already holds "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"

    End Sub
    ''' <summary>
    ''' A plain auto-property outside the change-tracking scheme. BeginEdit, CancelEdit,
    ''' AcceptChanges, LoadDataFromDto, GetDto and GetClone never touch it, so it is not restored,
    ''' not written to the dto and not copied to a clone.
    ''' </summary>
    Public Property Available_Qty_NR As Decimal
    ''' <summary>
    ''' Sign-flipped view of Qty_NR with no storage of its own. Reading gives -5 for a quantity of
    ''' 5, and 0 when the quantity is Nothing or 0.
    ''' </summary>
    Public Property NegativeQty As Decimal
        Get
            If Qty_NR IsNot Nothing AndAlso Qty_NR <> 0 Then
                Return Qty_NR * -1
            End If
            Return 0
        End Get
        Set(value As Decimal)
            ' Writes through Qty_NR, so the notification raised is for "Qty_NR", not
            ' "NegativeQty". Setting -3 stores a quantity of 3. Setting 0 stores 0, so a quantity
            ' that was Nothing becomes 0 instead of staying empty.
            If value <> 0 Then
                Qty_NR = value * -1
            Else
                Qty_NR = 0
            End If
        End Set
    End Property
    ''' <summary>
    ''' Multiplies quantity by size units but falls back to 1 when either is Nothing or the product
    ''' is 0. For example, Qty 4 and Size_Units 12 give 48, while Qty 0 gives 1. The result follows
    ''' the sign of the product but is never 0.
    ''' </summary>
    Public ReadOnly Property CostFactor As Decimal
        Get
            If Qty_NR IsNot Nothing AndAlso Size_Units_NR IsNot Nothing Then
                If Qty_NR * Size_Units_NR = 0 Then
                    Return 1
                Else
                    Return Qty_NR * Size_Units_NR
                End If

            End If
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Quantity times cost, or 0 when either is Nothing. For example, Qty 3 and Cost 2.50 give
    ''' 7.50, and a negative quantity gives a negative result.
    ''' </summary>
    Public ReadOnly Property ExtCost As Decimal
        Get
            If Qty_NR IsNot Nothing AndAlso Cost_NR IsNot Nothing Then
                Return Qty_NR * Cost_NR
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Goes through NegativeQty, so the sign is flipped. For example, Qty 3 and Cost 2.50 give
    ''' -7.50. A Nothing or zero quantity yields 0 through NegativeQty, and a Nothing cost yields 0
    ''' here.
    ''' </summary>
    Public ReadOnly Property NegativeExtCost As Decimal
        Get
            If Cost_NR IsNot Nothing Then
                Return NegativeQty * Cost_NR
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Catalog cost times the negated quantity. For example, Qty 2 and Catalog_Cost 10 give -20.
    ''' NegativeQty is tested first, so a Nothing or zero quantity returns 0 without reading the
    ''' catalog cost.
    ''' </summary>
    Public ReadOnly Property ExtCatCost As Decimal
        Get
            If NegativeQty <> 0 Then
                If Catalog_Cost_NR IsNot Nothing Then
                    Return NegativeQty * Catalog_Cost_NR
                End If
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Delegates all initial state to LoadNew. GetClone builds its copy through this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the backing fields directly, so no setter comparison runs and no notification is
    ''' raised. It leaves m_Old*, m_Org*, m_Dto and DtoGUID at their defaults. Original* properties
    ''' therefore return Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(nMfg_Order_Dtl_ID As Decimal?, nMfg_Order_ID As Decimal?, nItem_ID As Decimal?, nQty_NR As Decimal?, nCost_NR As Decimal?, nWarehouse_ID As Decimal?, nLocation_ID As Decimal?, nCreat_DT As Date?, nCreat_BY As String, nMod_DT As Date?, nMod_BY As String, nActiv_YN As String, nStyle_TX As String, nSize_TX As String, nMfg_ID As Decimal?, nColor_ID As Decimal?, nVendor_Name_TX As String, nColor_Name_TX As String, nItemNum As String, nRef_Unit_CD As Decimal?, nName_TX As String, nLocation As String, nSize_Units_NR As Decimal?, nCatalog_Cost_NR As Decimal?, nRef_Item_CD As String)
        m_Mfg_Order_Dtl_ID = nMfg_Order_Dtl_ID
        m_Mfg_Order_ID = nMfg_Order_ID
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Warehouse_ID = nWarehouse_ID
        m_Location_ID = nLocation_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Mfg_ID = nMfg_ID
        m_Color_ID = nColor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Name_TX = nName_TX
        m_Location = nLocation
        m_Size_Units_NR = nSize_Units_NR
        m_Catalog_Cost_NR = nCatalog_Cost_NR
        m_Ref_Item_CD = nRef_Item_CD
    End Sub
    ''' <summary>
    ''' The collection this row belongs to. CancelEdit removes a new row from it, and it can also be
    ''' set directly through the Friend field m_ParentList.
    ''' </summary>
    Public Property ParentList() As MfgOrderDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As MfgOrderDtlCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Copies every live field into the m_Org* baseline before the base call. Comparing an
    ''' Original* property with its live counterpart then shows what changed since the last accept.
    ''' LoadDataFromDto calls this by default, so a freshly loaded row starts with baseline equal to
    ''' its loaded values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
        m_OrgMfg_Order_ID = m_Mfg_Order_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgName_TX = m_Name_TX
        m_OrgLocation = m_Location
        m_OrgSize_Units_NR = m_Size_Units_NR
        m_OrgCatalog_Cost_NR = m_Catalog_Cost_NR
        m_OrgRef_Item_CD = m_Ref_Item_CD

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when not already editing. A second BeginEdit keeps the first
        ' snapshot, so CancelEdit returns to the state at the first call, not the latest one.
        If Not m_Editing Then
            m_OldMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
            m_OldMfg_Order_ID = m_Mfg_Order_ID
            m_OldItem_ID = m_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldLocation_ID = m_Location_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldColor_ID = m_Color_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldName_TX = m_Name_TX
            m_OldLocation = m_Location
            m_OldSize_Units_NR = m_Size_Units_NR
            m_OldCatalog_Cost_NR = m_Catalog_Cost_NR
            m_OldRef_Item_CD = m_Ref_Item_CD
        End If
        ' Set on every call, so calling BeginEdit again while editing is harmless.
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the snapshot by writing fields directly. Unlike the property setters, no
        ' NotifyPropertyChanged is raised for the restored values.
        If m_Editing Then
            m_Mfg_Order_Dtl_ID = m_OldMfg_Order_Dtl_ID
            m_Mfg_Order_ID = m_OldMfg_Order_ID
            m_Item_ID = m_OldItem_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Location_ID = m_OldLocation_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Color_ID = m_OldColor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Name_TX = m_OldName_TX
            m_Location = m_OldLocation
            m_Size_Units_NR = m_OldSize_Units_NR
            m_Catalog_Cost_NR = m_OldCatalog_Cost_NR
            m_Ref_Item_CD = m_OldRef_Item_CD
        End If
        ' This check sits outside the m_Editing block. A new row with a parent list is therefore
        ' removed even when CancelEdit runs without a prior BeginEdit.
        If m_NewObject And (m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Links the row to its dto. It is read from the dto on load, written back in GetDto, and
    ''' replaced with a new Guid in GetClone.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Every Decimal? and Date? property below follows this pattern. The getter returns Nothing or
    ''' the held value. The setter assigns and notifies only on a move from Nothing to a value, from
    ''' a value to Nothing, or between two unequal values; assigning an equal value, or Nothing over
    ''' Nothing, does nothing.
    ''' </summary>
    Public Property Mfg_Order_Dtl_ID() As Decimal?
        Get
            If Not m_Mfg_Order_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Mfg_Order_Dtl_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Mfg_Order_Dtl_ID.HasValue) Then
                m_Mfg_Order_Dtl_ID = Value
                NotifyPropertyChanged("Mfg_Order_Dtl_ID")
            ElseIf m_Mfg_Order_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Mfg_Order_Dtl_ID = Value
                NotifyPropertyChanged("Mfg_Order_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Mfg_Order_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Mfg_Order_Dtl_ID) Then
                m_Mfg_Order_Dtl_ID = Value
                NotifyPropertyChanged("Mfg_Order_Dtl_ID")
            End If
        End Set
    End Property
    Public Property Mfg_Order_ID() As Decimal?
        Get
            If Not m_Mfg_Order_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Mfg_Order_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Mfg_Order_ID.HasValue) Then
                m_Mfg_Order_ID = Value
                NotifyPropertyChanged("Mfg_Order_ID")
            ElseIf m_Mfg_Order_ID.HasValue And Not Value.HasValue Then
                m_Mfg_Order_ID = Value
                NotifyPropertyChanged("Mfg_Order_ID")
            ElseIf Value.HasValue AndAlso m_Mfg_Order_ID.HasValue AndAlso Not Value.Equals(m_Mfg_Order_ID) Then
                m_Mfg_Order_ID = Value
                NotifyPropertyChanged("Mfg_Order_ID")
            End If
        End Set
    End Property
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' NegativeQty, CostFactor, ExtCost, NegativeExtCost and ExtCatCost all read this value. Its
    ''' notification is the only one raised when the quantity changes, because those derived
    ''' properties raise none of their own.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Qty_NR.HasValue) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue And Not Value.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Equals(m_Qty_NR) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Feeds ExtCost and NegativeExtCost. The catalog-based figure uses Catalog_Cost_NR instead.
    ''' </summary>
    Public Property Cost_NR() As Decimal?
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Cost_NR.HasValue) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR.HasValue And Not Value.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not Value.Equals(m_Cost_NR) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    Public Property Warehouse_ID() As Decimal?
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Warehouse_ID.HasValue) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    Public Property Location_ID() As Decimal?
        Get
            If Not m_Location_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Location_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Location_ID.HasValue) Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf m_Location_ID.HasValue And Not Value.HasValue Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf Value.HasValue AndAlso m_Location_ID.HasValue AndAlso Not Value.Equals(m_Location_ID) Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Date? comparison uses DateTime equality, which compares ticks only. Two values with the same
    ''' ticks but a different DateTimeKind count as equal, so no assignment happens.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As Date?)
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Every String property below follows this pattern. String.IsNullOrEmpty treats Nothing and ""
    ''' as one empty state, so assigning "" over Nothing, or Nothing over "", does nothing and the
    ''' field keeps whichever form it had. The final comparison is ordinal and case-sensitive, so
    ''' "y" over "Y" assigns and notifies.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As Date?)
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults sets this to "Y" for a new row.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    Public Property Mfg_ID() As Decimal?
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Mfg_ID.HasValue) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    Public Property Color_ID() As Decimal?
        Get
            If Not m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Color_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Color_ID.HasValue) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID) Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_Name_TX)) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso Not Value.Equals(m_Color_Name_TX)) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum)) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf (Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value)) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso Not Value.Equals(m_ItemNum)) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property
    Public Property Ref_Unit_CD() As Decimal?
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Ref_Unit_CD.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Ref_Unit_CD.HasValue) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Location() As String
        Get
            Return m_Location
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Location)) Then
                m_Location = Value
                NotifyPropertyChanged("Location")
            ElseIf (Not String.IsNullOrEmpty(m_Location) And String.IsNullOrEmpty(Value)) Then
                m_Location = Value
                NotifyPropertyChanged("Location")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Location) AndAlso Not Value.Equals(m_Location)) Then
                m_Location = Value
                NotifyPropertyChanged("Location")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read only by CostFactor, where Nothing or a zero product makes the factor fall back to 1.
    ''' </summary>
    Public Property Size_Units_NR() As Decimal?
        Get
            If Not m_Size_Units_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Size_Units_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Size_Units_NR.HasValue) Then
                m_Size_Units_NR = Value
                NotifyPropertyChanged("Size_Units_NR")
            ElseIf m_Size_Units_NR.HasValue And Not Value.HasValue Then
                m_Size_Units_NR = Value
                NotifyPropertyChanged("Size_Units_NR")
            ElseIf Value.HasValue AndAlso m_Size_Units_NR.HasValue AndAlso Not Value.Equals(m_Size_Units_NR) Then
                m_Size_Units_NR = Value
                NotifyPropertyChanged("Size_Units_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Read only by ExtCatCost, which multiplies it by the negated quantity.
    ''' </summary>
    Public Property Catalog_Cost_NR() As Decimal?
        Get
            If Not m_Catalog_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Catalog_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Catalog_Cost_NR.HasValue) Then
                m_Catalog_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Cost_NR")
            ElseIf m_Catalog_Cost_NR.HasValue And Not Value.HasValue Then
                m_Catalog_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Cost_NR")
            ElseIf Value.HasValue AndAlso m_Catalog_Cost_NR.HasValue AndAlso Not Value.Equals(m_Catalog_Cost_NR) Then
                m_Catalog_Cost_NR = Value
                NotifyPropertyChanged("Catalog_Cost_NR")
            End If
        End Set
    End Property
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original* property returns the baseline captured by the last AcceptChanges, or Nothing
    ''' before the first one. They have no setters, so only AcceptChanges moves them.
    ''' </summary>
    Public ReadOnly Property OriginalMfg_Order_Dtl_ID() As Decimal?
        Get
            Return m_OrgMfg_Order_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Order_ID() As Decimal?
        Get
            Return m_OrgMfg_Order_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalQty_NR() As Decimal?
        Get
            Return m_OrgQty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_ID() As Decimal?
        Get
            Return m_OrgLocation_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID() As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalColor_ID() As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalColor_Name_TX() As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLocation() As String
        Get
            Return m_OrgLocation
        End Get
    End Property
    Public ReadOnly Property OriginalSize_Units_NR() As Decimal?
        Get
            Return m_OrgSize_Units_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCatalog_Cost_NR() As Decimal?
        Get
            Return m_OrgCatalog_Cost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

    ''' <summary>
    ''' Returns Mfg_Order_Dtl_ID boxed as Object. Boxing a Decimal? with no value gives Nothing, so
    ''' a row without an ID has a PkId of Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Mfg_Order_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, making the dto values the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMfgOrderDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing, since the first member access throws a NullReferenceException.
    ''' Values pass through the property setters, so their equality rules apply; for example, a
    ''' string field holding "" stays "" when the dto carries Nothing. All assignments run between
    ''' StartDataLoad and EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMfgOrderDtl,
                               ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Mfg_Order_Dtl_ID = dto.Mfg_Order_Dtl_ID
        Mfg_Order_ID = dto.Mfg_Order_ID
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Cost_NR = dto.Cost_NR
        Warehouse_ID = dto.Warehouse_ID
        Location_ID = dto.Location_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Mfg_ID = dto.Mfg_ID
        Color_ID = dto.Color_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        ItemNum = dto.ItemNum
        Ref_Unit_CD = dto.Ref_Unit_CD
        Name_TX = dto.Name_TX
        Location = dto.Location
        Size_Units_NR = dto.Size_Units_NR
        Catalog_Cost_NR = dto.Catalog_Cost_NR
        Ref_Item_CD = dto.Ref_Item_CD
        EndDataLoad()
        ' With Accept False, the m_Org* fields keep their previous baseline. The loaded values
        ' then show up as differences from it.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs last, after the optional accept, whether or not Accept is True.
        Call LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Each call creates a new dto and stores it in m_Dto, replacing the one kept from a load or an
    ''' earlier call. Fields are read through the properties, so the values match what callers of
    ''' the getters see.
    ''' </summary>
    Public Function GetDto() As dtoMfgOrderDtl
        m_Dto = New dtoMfgOrderDtl
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted row sets only IsInserted, and HasChanges is not
        ' set here. A row that is neither inserted nor changed sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Mfg_Order_Dtl_ID = Mfg_Order_Dtl_ID
        m_Dto.Mfg_Order_ID = Mfg_Order_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Location_ID = Location_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Color_ID = Color_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Location = Location
        m_Dto.Size_Units_NR = Size_Units_NR
        m_Dto.Catalog_Cost_NR = Catalog_Cost_NR
        m_Dto.Ref_Item_CD = Ref_Item_CD
        ' Runs after m_Dto has been replaced and all its fields filled.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Built through the parameterless constructor, then each value is assigned through its setter,
    ''' so setter rules and notifications apply on the clone. It gets a new Guid rather than the
    ''' source's DtoGUID but keeps the same Mfg_Order_Dtl_ID. IsDeleted, ParentList and
    ''' Available_Qty_NR are not copied, and this method does not call AcceptChanges on the clone.
    ''' </summary>
    Public Function GetClone() As MfgOrderDtl
        Return New MfgOrderDtl With
        {
            .DtoGUID = Guid.NewGuid(),
            .Mfg_Order_Dtl_ID = Mfg_Order_Dtl_ID,
            .Mfg_Order_ID = Mfg_Order_ID,
            .Item_ID = Item_ID,
            .Qty_NR = Qty_NR,
            .Cost_NR = Cost_NR,
            .Warehouse_ID = Warehouse_ID,
            .Location_ID = Location_ID,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN,
            .Style_TX = Style_TX,
            .Size_TX = Size_TX,
            .Mfg_ID = Mfg_ID,
            .Color_ID = Color_ID,
            .Vendor_Name_TX = Vendor_Name_TX,
            .Color_Name_TX = Color_Name_TX,
            .ItemNum = ItemNum,
            .Ref_Unit_CD = Ref_Unit_CD,
            .Name_TX = Name_TX,
            .Location = Location,
            .Size_Units_NR = Size_Units_NR,
            .Catalog_Cost_NR = Catalog_Cost_NR,
            .Ref_Item_CD = Ref_Item_CD
            }

    End Function

    ''' <summary>
    ''' Friend, so code in the same assembly can set the parent link without going through the
    ''' ParentList property.
    ''' </summary>
    Friend m_ParentList As MfgOrderDtlCollection
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto.
    ''' </summary>
    Private m_Dto As dtoMfgOrderDtl
    ''' <summary>
    ''' Live values from here on. The properties read and write them, while the full constructor and
    ''' CancelEdit write them directly, bypassing notifications.
    ''' </summary>
    Private m_Mfg_Order_Dtl_ID As Decimal?
    Private m_Mfg_Order_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Qty_NR As Decimal?
    Private m_Cost_NR As Decimal?
    Private m_Warehouse_ID As Decimal?
    Private m_Location_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_ItemNum As String
    Private m_Ref_Unit_CD As Decimal?
    Private m_Name_TX As String
    Private m_Location As String
    Private m_Size_Units_NR As Decimal?
    Private m_Catalog_Cost_NR As Decimal?
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Snapshot filled by the first BeginEdit and written back by CancelEdit. It is only meaningful
    ''' while m_Editing is True.
    ''' </summary>
    Private m_OldMfg_Order_Dtl_ID As Decimal?
    Private m_OldMfg_Order_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldQty_NR As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OldWarehouse_ID As Decimal?
    Private m_OldLocation_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldMfg_ID As Decimal?
    Private m_OldColor_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldName_TX As String
    Private m_OldLocation As String
    Private m_OldSize_Units_NR As Decimal?
    Private m_OldCatalog_Cost_NR As Decimal?
    Private m_OldRef_Item_CD As String
    ''' <summary>
    ''' Baseline written only by AcceptChanges and read only by the Original* properties.
    ''' </summary>
    Private m_OrgMfg_Order_Dtl_ID As Decimal?
    Private m_OrgMfg_Order_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgQty_NR As Decimal?
    Private m_OrgCost_NR As Decimal?
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgLocation_ID As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgMfg_ID As Decimal?
    Private m_OrgColor_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgItemNum As String
    Private m_OrgRef_Unit_CD As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgLocation As String
    Private m_OrgSize_Units_NR As Decimal?
    Private m_OrgCatalog_Cost_NR As Decimal?
    Private m_OrgRef_Item_CD As String
End Class
