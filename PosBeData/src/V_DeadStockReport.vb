' Holds one row of the dead-stock report as a change-notifying business object derived from
' BaseBizDataObject, and moves that row to and from a dtoV_DeadStockReport. Seventeen report
' columns are kept in three copies: the current fields behind the properties, an Old set captured
' by BeginEdit and put back by CancelEdit, and an Org set captured by AcceptChanges and exposed
' through the Original* properties. LoadDataFromDto fills the current fields through the setters
' and, by default, accepts them as the originals. GetDto builds a fresh DTO from the current
' values plus the base-class insert and change flags. GetClone copies the values into a new object
' under a new GUID.
Imports PosCommon
Imports GalriVik

Public Class V_DeadStockReport
        Inherits BaseBizDataObject
    ''' <summary>
    ''' This property and the eight after it are plain field wrappers. Setting them raises no change
    ''' notification. None of the nine takes part in BeginEdit, CancelEdit, AcceptChanges,
    ''' LoadDataFromDto, GetDto or GetClone, so their values live only on this instance and are
    ''' never restored, kept as originals, sent in a DTO or copied to a clone.
    ''' </summary>
    Private m_First_Received_DT As Nullable(Of DateTime)
    Public Property First_Received_DT() As Nullable(Of DateTime)
        Get
            Return m_First_Received_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_First_Received_DT = Value
        End Set
    End Property
    Private m_Last_Received_DT As Nullable(Of DateTime)
    Public Property Last_Received_DT() As Nullable(Of DateTime)
        Get
            Return m_Last_Received_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Last_Received_DT = Value
        End Set
    End Property
    Private m_Product_Exp_DT As Nullable(Of DateTime)
    Public Property Product_Exp_DT() As Nullable(Of DateTime)
        Get
            Return m_Product_Exp_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Product_Exp_DT = Value
        End Set
    End Property
    Private m_TotalCost_NR As Nullable(Of Decimal)
    Public Property TotalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_TotalCost_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_TotalCost_NR = Value
        End Set
    End Property
    Private m_Sale_Amnt_NR As Nullable(Of Decimal)
    Public Property Sale_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Sale_Amnt_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Sale_Amnt_NR = Value
        End Set
    End Property
    Private m_Price_NR As Nullable(Of Decimal)
    Public Property Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Price_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Price_NR = Value
        End Set
    End Property
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Warehouse_ID = Value
        End Set
    End Property
    Private m_Warehouse_Name_TX As String
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Warehouse_Name_TX = Value
        End Set
    End Property
    Private m_Inventory_NR As Nullable(Of Decimal)
    Public Property Inventory_NR() As Nullable(Of Decimal)
        Get
            Return m_Inventory_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Inventory_NR = Value
        End Set
    End Property
    ''' <summary>
    ''' Calls the base LoadNew before anything else touches the object. GetClone builds its copy
    ''' through this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the seventeen report fields directly, bypassing the setters, so no
    ''' NotifyPropertyChanged call is made and LoadNew is not run. The Org fields stay Nothing until
    ''' AcceptChanges is called, so every Original* property returns Nothing for an object built
    ''' this way until then.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nItemNo As String, ByVal nMfg_Name_TX As String, ByVal nItem_Name_TX As String, ByVal nStyle_TX As String, ByVal nSize_Unit_TX As String, ByVal nColor_Name_TX As String, ByVal nCategory_ID As Nullable(Of Decimal), ByVal nCategory_Name_TX As String, ByVal nDept_ID As Nullable(Of Decimal), ByVal nDept_Name_TX As String, ByVal nSub_Category_ID As Nullable(Of Decimal), ByVal nSub_Category_Name_TX As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nStore_Name_TX As String, ByVal nQty_Sold_NR As Nullable(Of Decimal), ByVal nSale_DT As Nullable(Of DateTime))
            m_Item_ID = nItem_ID
            m_ItemNo = nItemNo
            m_Mfg_Name_TX = nMfg_Name_TX
            m_Item_Name_TX = nItem_Name_TX
            m_Style_TX = nStyle_TX
            m_Size_Unit_TX = nSize_Unit_TX
            m_Color_Name_TX = nColor_Name_TX
            m_Category_ID = nCategory_ID
            m_Category_Name_TX = nCategory_Name_TX
            m_Dept_ID = nDept_ID
            m_Dept_Name_TX = nDept_Name_TX
            m_Sub_Category_ID = nSub_Category_ID
            m_Sub_Category_Name_TX = nSub_Category_Name_TX
            m_Store_ID = nStore_ID
            m_Store_Name_TX = nStore_Name_TX
            m_Qty_Sold_NR = nQty_Sold_NR
            m_Sale_DT = nSale_DT
        End Sub
    ''' <summary>
    ''' Collection that owns this object. Friend access lets any code in the assembly assign it
    ''' directly as well as through ParentList. CancelEdit uses it to remove an object that is still
    ''' new, and skips that removal when it is Nothing.
    ''' </summary>
    Friend m_ParentList As V_DeadStockReportCollection
    Public Property ParentList() As V_DeadStockReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_DeadStockReportCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Promotes the current values to the Org set read by the Original* properties, then lets the
    ''' base class run its own accept step. After this call each Original* property matches its
    ''' current counterpart until the next change.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgItemNo = m_ItemNo
        m_OrgMfg_Name_TX = m_Mfg_Name_TX
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_Unit_TX = m_Size_Unit_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgSub_Category_Name_TX = m_Sub_Category_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgQty_Sold_NR = m_Qty_Sold_NR
        m_OrgSale_DT = m_Sale_DT
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Edit snapshot. It is written only by the first BeginEdit of an edit session and read back
    ''' only by CancelEdit.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldItemNo As String
    Private m_OldMfg_Name_TX As String
    Private m_OldItem_Name_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_Unit_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_Name_TX As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldStore_Name_TX As String
    Private m_OldQty_Sold_NR As Nullable(Of Decimal)
    Private m_OldSale_DT As Nullable(Of DateTime)
    Public Overrides Sub BeginEdit()
        ' The m_Editing guard means a repeated BeginEdit keeps the first snapshot. Example:
        ' BeginEdit, set ItemNo from "A" to "B", call BeginEdit again, then CancelEdit restores
        ' "A", not "B".
        If Not (m_Editing) Then
            m_OldItem_ID = m_Item_ID
            m_OldItemNo = m_ItemNo
            m_OldMfg_Name_TX = m_Mfg_Name_TX
            m_OldItem_Name_TX = m_Item_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldSize_Unit_TX = m_Size_Unit_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldSub_Category_Name_TX = m_Sub_Category_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldQty_Sold_NR = m_Qty_Sold_NR
            m_OldSale_DT = m_Sale_DT
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the snapshot by assigning the fields directly, so the values seen through the
    ''' properties change without any NotifyPropertyChanged call.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_ItemNo = m_OldItemNo
            m_Mfg_Name_TX = m_OldMfg_Name_TX
            m_Item_Name_TX = m_OldItem_Name_TX
            m_Style_TX = m_OldStyle_TX
            m_Size_Unit_TX = m_OldSize_Unit_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_Category_ID = m_OldCategory_ID
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Dept_ID = m_OldDept_ID
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Sub_Category_Name_TX = m_OldSub_Category_Name_TX
            m_Store_ID = m_OldStore_ID
            m_Store_Name_TX = m_OldStore_Name_TX
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            m_Sale_DT = m_OldSale_DT
        End If
        ' This step runs whether or not an edit was open. An object the base class still marks as
        ' new is taken out of its parent collection, so cancelling a freshly added row discards
        ' the row.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared last so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Identifies the object across a DTO round trip. LoadDataFromDto takes it from the DTO, GetDto
    ''' writes it back, and GetClone gives the clone a new one.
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
    ''' Last DTO this object was loaded from or built into. LoadDataFromDto and GetDto each replace
    ''' it.
    ''' </summary>
    Private m_Dto As dtoV_DeadStockReport
    ''' <summary>
    ''' Current values of the seventeen report columns, read and written through the properties
    ''' below.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_ItemNo As String
    Private m_Mfg_Name_TX As String
    Private m_Item_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_Unit_TX As String
    Private m_Color_Name_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_Name_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Store_Name_TX As String
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Private m_Sale_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' The getter wraps the stored value in a new Nullable. That yields the same value as
    ''' m_Item_ID, and an empty field returns Nothing.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not (m_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Stores and notifies only on a real change: Nothing to a value, a value to Nothing,
            ' or two different values. Setting 5 when 5 is stored, or Nothing when Nothing is
            ' stored, leaves the field untouched and notifies nothing. Every Nullable report
            ' property in this class uses this same three-branch test.
            If Value.HasValue And Not (m_Item_ID.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not (Value.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue) AndAlso Not (Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the string exactly as stored. No trimming or defaulting is applied.
    ''' </summary>
    Public Property ItemNo() As String
        Get
            Return m_ItemNo
        End Get
        Set(ByVal Value As String)
            ' VB reads this test as (new filled And old empty) OrElse (old filled And new empty)
            ' OrElse (both not Nothing AndAlso different), because AndAlso binds tighter than
            ' OrElse. Nothing and "" therefore count as the same value: changing "" to Nothing, or
            ' Nothing to "", matches no branch and keeps the stored value. The ordinal Equals
            ' skips "abc" to "abc" but notifies for "abc" to "ABC". Every string report property
            ' in this class uses this test.
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_ItemNo)) OrElse (Not (String.IsNullOrEmpty(m_ItemNo)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_ItemNo Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_ItemNo)) Then
                m_ItemNo = Value
                NotifyPropertyChanged("ItemNo")
            End If
        End Set
    End Property
    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Follows the ItemNo rule. Equals is only reached once both strings are known not to
            ' be Nothing, because AndAlso short-circuits.
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Mfg_Name_TX)) OrElse (Not (String.IsNullOrEmpty(m_Mfg_Name_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Mfg_Name_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Mfg_Name_TX)) Then
                m_Mfg_Name_TX = Value
                NotifyPropertyChanged("Mfg_Name_TX")
            End If
        End Set
    End Property
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Item_Name_TX)) OrElse (Not (String.IsNullOrEmpty(m_Item_Name_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Item_Name_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Item_Name_TX)) Then
                m_Item_Name_TX = Value
                NotifyPropertyChanged("Item_Name_TX")
            End If
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Style_TX)) OrElse (Not (String.IsNullOrEmpty(m_Style_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Style_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Style_TX)) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    Public Property Size_Unit_TX() As String
        Get
            Return m_Size_Unit_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Size_Unit_TX)) OrElse (Not (String.IsNullOrEmpty(m_Size_Unit_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Size_Unit_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Size_Unit_TX)) Then
                m_Size_Unit_TX = Value
                NotifyPropertyChanged("Size_Unit_TX")
            End If
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Color_Name_TX)) OrElse (Not (String.IsNullOrEmpty(m_Color_Name_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Color_Name_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Color_Name_TX)) Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same null-aware change test as Item_ID.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If Not (m_Category_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not (m_Category_ID.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not (Value.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue AndAlso m_Category_ID.HasValue) AndAlso Not (Value.Equals(m_Category_ID)) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Category_Name_TX)) OrElse (Not (String.IsNullOrEmpty(m_Category_Name_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Category_Name_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Category_Name_TX)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If Not (m_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not (m_Dept_ID.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not (Value.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue AndAlso m_Dept_ID.HasValue) AndAlso Not (Value.Equals(m_Dept_ID)) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Dept_Name_TX)) OrElse (Not (String.IsNullOrEmpty(m_Dept_Name_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Dept_Name_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If Not (m_Sub_Category_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not (m_Sub_Category_ID.HasValue) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not (Value.HasValue) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Value.HasValue AndAlso m_Sub_Category_ID.HasValue) AndAlso Not (Value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    Public Property Sub_Category_Name_TX() As String
        Get
            Return m_Sub_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Sub_Category_Name_TX)) OrElse (Not (String.IsNullOrEmpty(m_Sub_Category_Name_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Sub_Category_Name_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Sub_Category_Name_TX)) Then
                m_Sub_Category_Name_TX = Value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            End If
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not (m_Store_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not (m_Store_ID.HasValue) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not (Value.HasValue) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Value.HasValue AndAlso m_Store_ID.HasValue) AndAlso Not (Value.Equals(m_Store_ID)) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not (String.IsNullOrEmpty(Value))) And String.IsNullOrEmpty(m_Store_Name_TX)) OrElse (Not (String.IsNullOrEmpty(m_Store_Name_TX)) And String.IsNullOrEmpty(Value)) OrElse (Not (m_Store_Name_TX Is Nothing) AndAlso Not (Value Is Nothing)) AndAlso Not (Value.Equals(m_Store_Name_TX)) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A quantity of 0 is a value, not an empty field. Switching between Nothing and 0 therefore
    ''' notifies, while 0 to 0 does not.
    ''' </summary>
    Public Property Qty_Sold_NR() As Nullable(Of Decimal)
        Get
            If Not (m_Qty_Sold_NR.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Qty_Sold_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not (m_Qty_Sold_NR.HasValue) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf m_Qty_Sold_NR.HasValue And Not (Value.HasValue) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf (Value.HasValue AndAlso m_Qty_Sold_NR.HasValue) AndAlso Not (Value.Equals(m_Qty_Sold_NR)) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime equality compares ticks only. Two dates that differ only in Kind count as equal, so
    ''' the stored Kind is kept and no notification is made.
    ''' </summary>
    Public Property Sale_DT() As Nullable(Of DateTime)
        Get
            If Not (m_Sale_DT.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Sale_DT.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not (m_Sale_DT.HasValue) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not (Value.HasValue) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (Value.HasValue AndAlso m_Sale_DT.HasValue) AndAlso Not (Value.Equals(m_Sale_DT)) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Values as of the last AcceptChanges, and Nothing before the first one. Only AcceptChanges
    ''' writes them, so CancelEdit does not reset them and GetDto does not send them.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgItemNo As String
    Private m_OrgMfg_Name_TX As String
    Private m_OrgItem_Name_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_Unit_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgCategory_Name_TX As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_Name_TX As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgStore_Name_TX As String
    Private m_OrgQty_Sold_NR As Nullable(Of Decimal)
    Private m_OrgSale_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' The Original* properties are read-only views of the Org set, which lets callers compare
    ''' current values against accepted ones.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItemNo() As String
        Get
            Return m_OrgItemNo
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Name_TX() As String
        Get
            Return m_OrgMfg_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSize_Unit_TX() As String
        Get
            Return m_OrgSize_Unit_TX
        End Get
    End Property
    Public ReadOnly Property OriginalColor_Name_TX() As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_Name_TX() As String
        Get
            Return m_OrgSub_Category_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return m_OrgStore_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalQty_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_Sold_NR
        End Get
    End Property
    Public ReadOnly Property OriginalSale_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgSale_DT
        End Get
    End Property
    ''' <summary>
    ''' Returns Nothing, so this object exposes no primary key to the base class.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Loads and then accepts, so the loaded values become the originals.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_DeadStockReport)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' With Accept = False the Org set is left as it was, and the Original* properties keep
    ''' reporting the earlier accepted values.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_DeadStockReport, ByVal Accept As Boolean)
        ' Everything up to EndDataLoad is bracketed by the base class's data-load calls. The
        ' values still pass through the property setters, so only fields whose values actually
        ' differ are reassigned and passed to NotifyPropertyChanged.
        StartDataLoad()
        m_Dto = dto
        ' A Nothing dto fails here with a NullReferenceException, after m_Dto has been cleared but
        ' before any report field changes.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' The setters skip equal values. Loading a DTO whose ItemNo is Nothing over a stored ""
        ' therefore keeps the "" rather than clearing it.
        Item_ID = dto.Item_ID
        ItemNo = dto.ItemNo
        Mfg_Name_TX = dto.Mfg_Name_TX
        Item_Name_TX = dto.Item_Name_TX
        Style_TX = dto.Style_TX
        Size_Unit_TX = dto.Size_Unit_TX
        Color_Name_TX = dto.Color_Name_TX
        Category_ID = dto.Category_ID
        Category_Name_TX = dto.Category_Name_TX
        Dept_ID = dto.Dept_ID
        Dept_Name_TX = dto.Dept_Name_TX
        Sub_Category_ID = dto.Sub_Category_ID
        Sub_Category_Name_TX = dto.Sub_Category_Name_TX
        Store_ID = dto.Store_ID
        Store_Name_TX = dto.Store_Name_TX
        Qty_Sold_NR = dto.Qty_Sold_NR
        Sale_DT = dto.Sale_DT
        EndDataLoad()
        ' Acceptance comes after EndDataLoad, so the snapshot holds the fully loaded values.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are handled only after the scalar fields are loaded and, if requested,
        ' accepted.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call rather than updating the one kept from LoadDataFromDto, and
    ''' stores the new one in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_DeadStockReport
        m_Dto = New dtoV_DeadStockReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is set. An inserted object reports IsInserted even if it also has changes,
        ' and HasChanges is set only for objects that are not inserted. An object with neither
        ' status sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, so the DTO carries the current values, not the Old
        ' or Org copies.
        m_Dto.Item_ID = Item_ID
        m_Dto.ItemNo = ItemNo
        m_Dto.Mfg_Name_TX = Mfg_Name_TX
        m_Dto.Item_Name_TX = Item_Name_TX
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_Unit_TX = Size_Unit_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.Category_ID = Category_ID
        m_Dto.Category_Name_TX = Category_Name_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Sub_Category_Name_TX = Sub_Category_Name_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Store_Name_TX = Store_Name_TX
        m_Dto.Qty_Sold_NR = Qty_Sold_NR
        m_Dto.Sale_DT = Sale_DT
        ' GetChildDtos runs once m_Dto holds the new DTO with all scalar fields set.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Produces a detached copy. The clone gets a new GUID and no ParentList, IsDeleted, Org values
    ''' or any of the nine plain fields, so its Original* properties stay Nothing until it accepts.
    ''' </summary>
    Public Function GetClone() As V_DeadStockReport
        Dim clone As New V_DeadStockReport
        ' A fresh Guid keeps the clone from sharing the source's DTO identity.
        clone.DtoGUID = Guid.NewGuid
        ' Values go through the clone's setters and their change tests. A string property follows
        ' the Nothing/empty rule, so an empty string is not written onto a clone field that is
        ' still Nothing.
        clone.Item_ID = Item_ID
        clone.ItemNo = ItemNo
        clone.Mfg_Name_TX = Mfg_Name_TX
        clone.Item_Name_TX = Item_Name_TX
        clone.Style_TX = Style_TX
        clone.Size_Unit_TX = Size_Unit_TX
        clone.Color_Name_TX = Color_Name_TX
        clone.Category_ID = Category_ID
        clone.Category_Name_TX = Category_Name_TX
        clone.Dept_ID = Dept_ID
        clone.Dept_Name_TX = Dept_Name_TX
        clone.Sub_Category_ID = Sub_Category_ID
        clone.Sub_Category_Name_TX = Sub_Category_Name_TX
        clone.Store_ID = Store_ID
        clone.Store_Name_TX = Store_Name_TX
        clone.Qty_Sold_NR = Qty_Sold_NR
        clone.Sale_DT = Sale_DT
        Return clone
    End Function
End Class
