' Holds one inventory-in row as an editable business object with 23 nullable or string fields.
' Each field is exposed through a property that raises NotifyPropertyChanged only when the value
' really changes. Three copies of the fields are kept: the live m_ fields, the m_Old snapshot that
' BeginEdit takes and CancelEdit restores, and the m_Org baseline that AcceptChanges records and
' the Original properties expose. Data comes in through LoadDataFromDto, which sets properties
' between StartDataLoad and EndDataLoad, usually accepts them as the new baseline, and then loads
' child DTOs. Data goes out through GetDto, which builds a fresh dtoInventoryIn carrying the
' insert, change and delete flags.
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

Partial Public Class InventoryIn
    Inherits BaseBizDataObject

#Region " Constructors "

    ''' <summary>
    ''' Unlike the full constructor below, this one delegates to LoadNew and assigns none of the 23
    ''' fields itself; GetClone builds its copies through this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds an object from all 23 column values, given in field order. Each argument is written
    ''' straight to its backing field, so the setters' change checks are skipped and no
    ''' NotifyPropertyChanged fires. LoadNew is not called here, and the m_Old and m_Org copies keep
    ''' their defaults until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nInventory_In_ID As Nullable(Of Decimal),
                   ByVal nItem_ID As Nullable(Of Decimal),
                   ByVal nInventory_Receive_Dtl_ID As Nullable(Of Decimal),
                   ByVal nQty_NR As Nullable(Of Decimal),
                   ByVal nQty_Available_NR As Nullable(Of Decimal),
                   ByVal nCost_NR As Nullable(Of Decimal),
                   ByVal nLocation_ID As Nullable(Of Decimal),
                   ByVal nInventory_In_DT As Nullable(Of Date),
                   ByVal nCreat_DT As Nullable(Of Date),
                   ByVal nCreat_BY As String,
                   ByVal nMod_DT As Nullable(Of Date),
                   ByVal nMod_BY As String,
                   ByVal nActiv_YN As String,
                   ByVal nTransfer_Dtl_ID As Nullable(Of Decimal),
                   ByVal nInventory_Count_Dtl_ID As Nullable(Of Decimal),
                   ByVal nInventory_Adjust_Dtl_ID As Nullable(Of Decimal),
                   ByVal nMfg_Order_Dtl_ID As Nullable(Of Decimal),
                   ByVal nSale_Dtl_ID As Nullable(Of Decimal),
                   ByVal nLot_Dtl_ID As Nullable(Of Decimal),
                   ByVal nProduct_Exp_DT As Nullable(Of Date),
                   ByVal nDiscount_DT As Nullable(Of Date),
                   ByVal nLast_Sellable_DT As Nullable(Of Date),
                   ByVal nSerial_TX As String)

        m_Inventory_In_ID = nInventory_In_ID
        m_Item_ID = nItem_ID
        m_Inventory_Receive_Dtl_ID = nInventory_Receive_Dtl_ID
        m_Qty_NR = nQty_NR
        m_Qty_Available_NR = nQty_Available_NR
        m_Cost_NR = nCost_NR
        m_Location_ID = nLocation_ID
        m_Inventory_In_DT = nInventory_In_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Transfer_Dtl_ID = nTransfer_Dtl_ID
        m_Inventory_Count_Dtl_ID = nInventory_Count_Dtl_ID
        m_Inventory_Adjust_Dtl_ID = nInventory_Adjust_Dtl_ID
        m_Mfg_Order_Dtl_ID = nMfg_Order_Dtl_ID
        m_Sale_Dtl_ID = nSale_Dtl_ID
        m_Lot_Dtl_ID = nLot_Dtl_ID
        m_Product_Exp_DT = nProduct_Exp_DT
        m_Discount_DT = nDiscount_DT
        m_Last_Sellable_DT = nLast_Sellable_DT
        m_Serial_TX = nSerial_TX

    End Sub

#End Region

#Region " Parent List property "
    ''' <summary>
    ''' Declared Friend, so code anywhere in the assembly can assign it without going through the
    ''' property. CancelEdit reads it to remove a cancelled new row from its list.
    ''' </summary>
    Friend m_ParentList As InventoryInCollection
    Public Property ParentList As InventoryInCollection
        Get
            Return m_ParentList
        End Get
        Set(value As InventoryInCollection)
            ' Assigning the list raises no notification. Setting Nothing detaches the object, so a
            ' later CancelEdit on a new object no longer removes it from anything.
            m_ParentList = value
        End Set
    End Property
#End Region


#Region "  Public Interface  "

#Region " BeginEdit, CancelEdit, AcceptChanges and Original Properties "

    '*****************************************************************************
    ' default to accessibility of class
    ' subclass may override as needed
    ' may not be most appropriate default for all object types
    Public Overrides Sub AcceptChanges()

        ' Records the current values as the baseline that the Original properties return, before
        ' MyBase.AcceptChanges runs. Example: after loading Qty_NR 10 and accepting, setting
        ' Qty_NR to 7 leaves OriginalQty_NR at 10 until the next AcceptChanges.
        m_OrgInventory_In_ID = m_Inventory_In_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgQty_Available_NR = m_Qty_Available_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgInventory_In_DT = m_Inventory_In_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgTransfer_Dtl_ID = m_Transfer_Dtl_ID
        m_OrgInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
        m_OrgInventory_Adjust_Dtl_ID = m_Inventory_Adjust_Dtl_ID
        m_OrgMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
        m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
        m_OrgLot_Dtl_ID = m_Lot_Dtl_ID
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgDiscount_DT = m_Discount_DT
        m_OrgLast_Sellable_DT = m_Last_Sellable_DT
        m_OrgSerial_TX = m_Serial_TX


        MyBase.AcceptChanges()

    End Sub

    '*****************************************************************************
    ' default to accessibility of class
    ' subclass may override as needed
    ' may not be most appropriate default for all object types
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit of an edit session. A second BeginEdit
        ' while m_Editing is already True keeps the first snapshot, so CancelEdit still returns to
        ' the state before any of the edits. The m_Old copies are separate from the m_Org
        ' baseline, so editing and cancelling leave the Original properties alone.
        If Not m_Editing Then
            ' save the beginning state for undo
            m_OldInventory_In_ID = m_Inventory_In_ID
            m_OldItem_ID = m_Item_ID
            m_OldInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
            m_OldQty_NR = m_Qty_NR
            m_OldQty_Available_NR = m_Qty_Available_NR
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_ID = m_Location_ID
            m_OldInventory_In_DT = m_Inventory_In_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldTransfer_Dtl_ID = m_Transfer_Dtl_ID
            m_OldInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
            m_OldInventory_Adjust_Dtl_ID = m_Inventory_Adjust_Dtl_ID
            m_OldMfg_Order_Dtl_ID = m_Mfg_Order_Dtl_ID
            m_OldSale_Dtl_ID = m_Sale_Dtl_ID
            m_OldLot_Dtl_ID = m_Lot_Dtl_ID
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldDiscount_DT = m_Discount_DT
            m_OldLast_Sellable_DT = m_Last_Sellable_DT
            m_OldSerial_TX = m_Serial_TX

        End If
        ' Set on every call, whether or not a snapshot was just taken; in this class only
        ' CancelEdit clears it.
        m_Editing = True

    End Sub

    '*****************************************************************************
    ' default to accessibility of class
    ' subclass may override as needed
    ' may not be most appropriate default for all object types
    Public Overrides Sub CancelEdit()

        ' Values are restored only when a BeginEdit snapshot exists, so a CancelEdit with no edit
        ' in progress leaves the fields as they are. The restore writes the backing fields
        ' directly, so this code raises no NotifyPropertyChanged for the reverted values.
        If m_Editing Then
            ' reset object state to what it was when editing began
            m_Inventory_In_ID = m_OldInventory_In_ID
            m_Item_ID = m_OldItem_ID
            m_Inventory_Receive_Dtl_ID = m_OldInventory_Receive_Dtl_ID
            m_Qty_NR = m_OldQty_NR
            m_Qty_Available_NR = m_OldQty_Available_NR
            m_Cost_NR = m_OldCost_NR
            m_Location_ID = m_OldLocation_ID
            m_Inventory_In_DT = m_OldInventory_In_DT
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Transfer_Dtl_ID = m_OldTransfer_Dtl_ID
            m_Inventory_Count_Dtl_ID = m_OldInventory_Count_Dtl_ID
            m_Inventory_Adjust_Dtl_ID = m_OldInventory_Adjust_Dtl_ID
            m_Mfg_Order_Dtl_ID = m_OldMfg_Order_Dtl_ID
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID
            m_Lot_Dtl_ID = m_OldLot_Dtl_ID
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_Discount_DT = m_OldDiscount_DT
            m_Last_Sellable_DT = m_OldLast_Sellable_DT
            m_Serial_TX = m_OldSerial_TX

        End If

        ' This runs whether or not an edit was in progress. Any CancelEdit on an object flagged
        ' m_NewObject that has a parent list takes it out of that list, even after its fields were
        ' restored above.
        If m_NewObject And Not m_ParentList Is Nothing Then
            '   roll back the add
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot rather than keeping this one.
        m_Editing = False

    End Sub


#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Copied from the DTO on load and into each DTO that GetDto builds. GetClone gives the clone a
    ''' new Guid rather than this one. Setting it raises no notification.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Last DTO handled by this object. LoadDataFromDto keeps the one it was given, and GetDto
    ''' replaces it with the one it builds and returns.
    ''' </summary>
    Private m_Dto As dtoInventoryIn

#End Region

#End Region


#Region " Attributes "

    ''' <summary>
    ''' Live values of the 23 columns. The m_Old and m_Org blocks below mirror this list field for
    ''' field. The constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and
    ''' GetClone each copy the full list, so a new column has to be added to every one of them.
    ''' </summary>
    Private m_Inventory_In_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Inventory_Receive_Dtl_ID As Nullable(Of Decimal)
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Qty_Available_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Location_ID As Nullable(Of Decimal)
    Private m_Inventory_In_DT As Nullable(Of Date)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
    Private m_Inventory_Count_Dtl_ID As Nullable(Of Decimal)
    Private m_Inventory_Adjust_Dtl_ID As Nullable(Of Decimal)
    Private m_Mfg_Order_Dtl_ID As Nullable(Of Decimal)
    Private m_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_Lot_Dtl_ID As Nullable(Of Decimal)
    Private m_Product_Exp_DT As Nullable(Of Date)
    Private m_Discount_DT As Nullable(Of Date)
    Private m_Last_Sellable_DT As Nullable(Of Date)
    Private m_Serial_TX As String

#End Region

#Region " Properties "

    ''' <summary>
    ''' The getter returns Nothing when the field is unset and otherwise a new Nullable with the
    ''' same value, which gives the same result as returning the field. Every Nullable property
    ''' below uses this pattern.
    ''' </summary>
    Public Property Inventory_In_ID() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_In_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Inventory_In_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The setter assigns and notifies in three cases only: unset to set, set to unset, or
            ' two different values. Assigning the value already held does nothing. Example: with 5
            ' stored, setting 5 again raises no event, while setting 6 or Nothing raises one for
            ' Inventory_In_ID.
            If Value.HasValue And Not m_Inventory_In_ID.HasValue Then
                m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf m_Inventory_In_ID.HasValue And Not Value.HasValue Then
                m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_In_ID.HasValue AndAlso Not Value.Equals(m_Inventory_In_ID) Then
                m_Inventory_In_ID = Value
                NotifyPropertyChanged("Inventory_In_ID")
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Item_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Same three-case change check as Inventory_In_ID. Nothing here checks Item_ID against
            ' Location_ID or any other column.
            If Value.HasValue And Not m_Item_ID.HasValue Then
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

    Public Property Inventory_Receive_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_Receive_Dtl_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Inventory_Receive_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Receive_Dtl_ID.HasValue Then
                m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            ElseIf m_Inventory_Receive_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_Receive_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Receive_Dtl_ID) Then
                m_Inventory_Receive_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Receive_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Qty_NR.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' With Qty_NR at 10, assigning 10.00 matches no branch, so the stored 10 stays and no
            ' event is raised.
            If Value.HasValue And Not m_Qty_NR.HasValue Then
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

    Public Property Qty_Available_NR() As Nullable(Of Decimal)
        Get
            If Not m_Qty_Available_NR.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Qty_Available_NR.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' This setter accepts any value. Nothing here ties it to Qty_NR, so a negative amount
            ' or one above Qty_NR is stored like any other.
            If Value.HasValue And Not m_Qty_Available_NR.HasValue Then
                m_Qty_Available_NR = Value
                NotifyPropertyChanged("Qty_Available_NR")
            ElseIf m_Qty_Available_NR.HasValue And Not Value.HasValue Then
                m_Qty_Available_NR = Value
                NotifyPropertyChanged("Qty_Available_NR")
            ElseIf Value.HasValue AndAlso m_Qty_Available_NR.HasValue AndAlso Not Value.Equals(m_Qty_Available_NR) Then
                m_Qty_Available_NR = Value
                NotifyPropertyChanged("Qty_Available_NR")
            End If
        End Set
    End Property

    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Cost_NR.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' There is no range check, so zero and negative costs are stored like any other value.
            If Value.HasValue And Not m_Cost_NR.HasValue Then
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

    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            If Not m_Location_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Location_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Location_ID.HasValue Then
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

    Public Property Inventory_In_DT() As Nullable(Of Date)
        Get
            If Not m_Inventory_In_DT.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Date)(m_Inventory_In_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Date values compare by their ticks through Equals, so a change in the time of day
            ' alone counts as a change and raises the notification.
            If Value.HasValue And Not m_Inventory_In_DT.HasValue Then
                m_Inventory_In_DT = Value
                NotifyPropertyChanged("Inventory_In_DT")
            ElseIf m_Inventory_In_DT.HasValue And Not Value.HasValue Then
                m_Inventory_In_DT = Value
                NotifyPropertyChanged("Inventory_In_DT")
            ElseIf Value.HasValue AndAlso m_Inventory_In_DT.HasValue AndAlso Not Value.Equals(m_Inventory_In_DT) Then
                m_Inventory_In_DT = Value
                NotifyPropertyChanged("Inventory_In_DT")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Date)(m_Creat_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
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

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' The string setters treat Nothing and the empty string as the same unset state
            ' through String.IsNullOrEmpty. Example: with Nothing stored, assigning "" matches no
            ' branch, so the field stays Nothing and no event fires. With "" stored, assigning
            ' Nothing likewise leaves "".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Date)(m_Mod_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty string is stored, and the case-sensitive compare treats "a" and "A" as
            ' different values.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each of the *_Dtl_ID properties is set on its own. Nothing in this class requires any
    ''' particular one of them to be filled, so any combination is accepted, including none or
    ''' several at once.
    ''' </summary>
    Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Transfer_Dtl_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Transfer_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Transfer_Dtl_ID.HasValue Then
                m_Transfer_Dtl_ID = Value
                NotifyPropertyChanged("Transfer_Dtl_ID")
            ElseIf m_Transfer_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Transfer_Dtl_ID = Value
                NotifyPropertyChanged("Transfer_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Transfer_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Transfer_Dtl_ID) Then
                m_Transfer_Dtl_ID = Value
                NotifyPropertyChanged("Transfer_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Inventory_Count_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_Count_Dtl_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Inventory_Count_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Count_Dtl_ID.HasValue Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            ElseIf m_Inventory_Count_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_Count_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Count_Dtl_ID) Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Inventory_Adjust_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_Adjust_Dtl_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Inventory_Adjust_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Adjust_Dtl_ID.HasValue Then
                m_Inventory_Adjust_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Adjust_Dtl_ID")
            ElseIf m_Inventory_Adjust_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Adjust_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Adjust_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_Adjust_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Adjust_Dtl_ID) Then
                m_Inventory_Adjust_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Adjust_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Mfg_Order_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Mfg_Order_Dtl_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Mfg_Order_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Mfg_Order_Dtl_ID.HasValue Then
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

    Public Property Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Sale_Dtl_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Sale_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Sale_Dtl_ID.HasValue Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf m_Sale_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Sale_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Sale_Dtl_ID) Then
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Lot_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Lot_Dtl_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Lot_Dtl_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Lot_Dtl_ID.HasValue Then
                m_Lot_Dtl_ID = Value
                NotifyPropertyChanged("Lot_Dtl_ID")
            ElseIf m_Lot_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Lot_Dtl_ID = Value
                NotifyPropertyChanged("Lot_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Lot_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Lot_Dtl_ID) Then
                m_Lot_Dtl_ID = Value
                NotifyPropertyChanged("Lot_Dtl_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No order is enforced among Product_Exp_DT, Discount_DT and Last_Sellable_DT; each setter
    ''' checks only its own field.
    ''' </summary>
    Public Property Product_Exp_DT() As Nullable(Of Date)
        Get
            If Not m_Product_Exp_DT.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Date)(m_Product_Exp_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Product_Exp_DT.HasValue Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf m_Product_Exp_DT.HasValue And Not Value.HasValue Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf Value.HasValue AndAlso m_Product_Exp_DT.HasValue AndAlso Not Value.Equals(m_Product_Exp_DT) Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property

    Public Property Discount_DT() As Nullable(Of Date)
        Get
            If Not m_Discount_DT.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Date)(m_Discount_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Discount_DT.HasValue Then
                m_Discount_DT = Value
                NotifyPropertyChanged("Discount_DT")
            ElseIf m_Discount_DT.HasValue And Not Value.HasValue Then
                m_Discount_DT = Value
                NotifyPropertyChanged("Discount_DT")
            ElseIf Value.HasValue AndAlso m_Discount_DT.HasValue AndAlso Not Value.Equals(m_Discount_DT) Then
                m_Discount_DT = Value
                NotifyPropertyChanged("Discount_DT")
            End If
        End Set
    End Property

    Public Property Last_Sellable_DT() As Nullable(Of Date)
        Get
            If Not m_Last_Sellable_DT.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Date)(m_Last_Sellable_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Last_Sellable_DT.HasValue Then
                m_Last_Sellable_DT = Value
                NotifyPropertyChanged("Last_Sellable_DT")
            ElseIf m_Last_Sellable_DT.HasValue And Not Value.HasValue Then
                m_Last_Sellable_DT = Value
                NotifyPropertyChanged("Last_Sellable_DT")
            ElseIf Value.HasValue AndAlso m_Last_Sellable_DT.HasValue AndAlso Not Value.Equals(m_Last_Sellable_DT) Then
                m_Last_Sellable_DT = Value
                NotifyPropertyChanged("Last_Sellable_DT")
            End If
        End Set
    End Property

    Public Property Serial_TX() As String
        Get
            Return m_Serial_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty-equals-Nothing handling as Creat_BY. Assigning "" stores "" only if a
            ' non-empty serial was there before; otherwise the field is left as it was.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serial_TX) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serial_TX) And String.IsNullOrEmpty(Value) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serial_TX) AndAlso Not Value.Equals(m_Serial_TX) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            End If
        End Set
    End Property

#End Region

#Region " Old Values "

    ''' <summary>
    ''' Snapshot written by BeginEdit and read only by CancelEdit; it is not exposed through any
    ''' property.
    ''' </summary>
    Private m_OldInventory_In_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldInventory_Receive_Dtl_ID As Nullable(Of Decimal)
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldQty_Available_NR As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldLocation_ID As Nullable(Of Decimal)
    Private m_OldInventory_In_DT As Nullable(Of Date)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldTransfer_Dtl_ID As Nullable(Of Decimal)
    Private m_OldInventory_Count_Dtl_ID As Nullable(Of Decimal)
    Private m_OldInventory_Adjust_Dtl_ID As Nullable(Of Decimal)
    Private m_OldMfg_Order_Dtl_ID As Nullable(Of Decimal)
    Private m_OldSale_Dtl_ID As Nullable(Of Decimal)
    Private m_OldLot_Dtl_ID As Nullable(Of Decimal)
    Private m_OldProduct_Exp_DT As Nullable(Of Date)
    Private m_OldDiscount_DT As Nullable(Of Date)
    Private m_OldLast_Sellable_DT As Nullable(Of Date)
    Private m_OldSerial_TX As String

#End Region

#Region " Original Properties "

    ''' <summary>
    ''' Baseline written only by AcceptChanges in this class and returned by the Original
    ''' properties. BeginEdit, CancelEdit and the property setters leave it alone, so it keeps the
    ''' values last accepted.
    ''' </summary>
    Private m_OrgInventory_In_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgInventory_Receive_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgQty_Available_NR As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgLocation_ID As Nullable(Of Decimal)
    Private m_OrgInventory_In_DT As Nullable(Of Date)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgTransfer_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgInventory_Count_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgInventory_Adjust_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgMfg_Order_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgSale_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgLot_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgProduct_Exp_DT As Nullable(Of Date)
    Private m_OrgDiscount_DT As Nullable(Of Date)
    Private m_OrgLast_Sellable_DT As Nullable(Of Date)
    Private m_OrgSerial_TX As String

    ''' <summary>
    ''' Compare this with Inventory_In_ID to see whether the key has changed since the last
    ''' AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_In_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_In_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Receive_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Receive_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Available_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_Available_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_In_DT() As Nullable(Of Date)
        Get
            Return m_OrgInventory_In_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    ''' <summary>
    ''' Returns the string exactly as it was accepted, so Nothing and "" stay distinct here even
    ''' though the setter treats them alike.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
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

    Public ReadOnly Property OriginalTransfer_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTransfer_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Count_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Count_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Adjust_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Adjust_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Order_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_Order_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSale_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLot_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLot_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalProduct_Exp_DT() As Nullable(Of Date)
        Get
            Return m_OrgProduct_Exp_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDiscount_DT() As Nullable(Of Date)
        Get
            Return m_OrgDiscount_DT
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Sellable_DT() As Nullable(Of Date)
        Get
            Return m_OrgLast_Sellable_DT
        End Get
    End Property

    Public ReadOnly Property OriginalSerial_TX() As String
        Get
            Return m_OrgSerial_TX
        End Get
    End Property

#End Region

#Region " Identity "
    ''' <summary>
    ''' Key given to the base class, as Object. An unset Inventory_In_ID boxes to Nothing rather
    ''' than to an empty Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Inventory_In_ID
        End Get
    End Property
#End Region

#Region " Load from DTO "

    ''' <summary>
    ''' Shorthand that loads and accepts in one step, so the loaded values become the Original
    ''' baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryIn)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fills the object from dto through the public setters, so each field goes through the change
    ''' checks and NotifyPropertyChanged, with StartDataLoad and EndDataLoad around those
    ''' assignments. dto must not be Nothing, because its members are read at once. Pass Accept
    ''' False to keep the previous baseline, so the loaded values show up as differences from the
    ''' Original properties.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryIn, ByVal Accept As Boolean)

        StartDataLoad()
        m_Dto = dto

        ' Values pass through the setters. A dto string of "" loaded over a field that holds
        ' Nothing therefore leaves Nothing, and a value equal to the current one raises no
        ' notification.
        DtoGUID = dto.DtoGUID

        IsDeleted = dto.IsDeleted
        ' The key is set like any other column, so loading a DTO with a different key into an
        ' existing object changes its PkId.
        Inventory_In_ID = dto.Inventory_In_ID
        Item_ID = dto.Item_ID
        Inventory_Receive_Dtl_ID = dto.Inventory_Receive_Dtl_ID
        Qty_NR = dto.Qty_NR
        Qty_Available_NR = dto.Qty_Available_NR
        Cost_NR = dto.Cost_NR
        Location_ID = dto.Location_ID
        Inventory_In_DT = dto.Inventory_In_DT
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Transfer_Dtl_ID = dto.Transfer_Dtl_ID
        Inventory_Count_Dtl_ID = dto.Inventory_Count_Dtl_ID
        Inventory_Adjust_Dtl_ID = dto.Inventory_Adjust_Dtl_ID
        Mfg_Order_Dtl_ID = dto.Mfg_Order_Dtl_ID
        Sale_Dtl_ID = dto.Sale_Dtl_ID
        Lot_Dtl_ID = dto.Lot_Dtl_ID
        Product_Exp_DT = dto.Product_Exp_DT
        Discount_DT = dto.Discount_DT
        Last_Sellable_DT = dto.Last_Sellable_DT
        Serial_TX = dto.Serial_TX
        EndDataLoad()

        ' AcceptChanges runs after EndDataLoad, so the baseline is taken only after the whole load
        ' has finished.
        If Accept Then AcceptChanges()

        ' Children are loaded last, after this object's fields and any baseline are in place,
        ' whether or not Accept was True.
        LoadDataInChildDtos()

    End Sub

#End Region

#Region " Save to DTO "

    ''' <summary>
    ''' Builds a new dtoInventoryIn on every call instead of reusing the loaded one, and replaces
    ''' m_Dto with it. It copies the state flags and all 23 values through the public getters.
    ''' </summary>
    Public Function GetDto() As dtoInventoryIn

        m_Dto = New dtoInventoryIn
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted object is marked only IsInserted. HasChanges is set on the DTO only for an
        ' object that is not inserted and has changes, so this code never sets both flags. A clean
        ' object that is not inserted leaves both at the DTO's own defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then m_Dto.HasChanges = True
        End If
        m_Dto.Inventory_In_ID = Inventory_In_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Qty_Available_NR = Qty_Available_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.Location_ID = Location_ID
        m_Dto.Inventory_In_DT = Inventory_In_DT
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Transfer_Dtl_ID = Transfer_Dtl_ID
        m_Dto.Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID
        m_Dto.Inventory_Adjust_Dtl_ID = Inventory_Adjust_Dtl_ID
        m_Dto.Mfg_Order_Dtl_ID = Mfg_Order_Dtl_ID
        m_Dto.Sale_Dtl_ID = Sale_Dtl_ID
        m_Dto.Lot_Dtl_ID = Lot_Dtl_ID
        m_Dto.Product_Exp_DT = Product_Exp_DT
        m_Dto.Discount_DT = Discount_DT
        m_Dto.Last_Sellable_DT = Last_Sellable_DT
        m_Dto.Serial_TX = Serial_TX

        ' Child DTOs are gathered only once m_Dto is the new, fully filled instance.
        GetChildDtos()
        Return m_Dto

    End Function

#End Region

#Region " Clone "

    ''' <summary>
    ''' Copies the 23 column values through the setters into a new InventoryIn built with the
    ''' parameterless constructor, with a new DtoGUID. IsDeleted, ParentList, m_Dto and the m_Old
    ''' and m_Org copies are not carried over. Inventory_In_ID is copied unchanged, so the clone has
    ''' the same key as this object.
    ''' </summary>
    Public Function GetClone() As InventoryIn

        Return New InventoryIn() With
                   {
                   .DtoGUID = Guid.NewGuid(),
                   .Inventory_In_ID = Inventory_In_ID,
                   .Item_ID = Item_ID,
                   .Inventory_Receive_Dtl_ID = Inventory_Receive_Dtl_ID,
                   .Qty_NR = Qty_NR,
                   .Qty_Available_NR = Qty_Available_NR,
                   .Cost_NR = Cost_NR,
                   .Location_ID = Location_ID,
                   .Inventory_In_DT = Inventory_In_DT,
                   .Creat_DT = Creat_DT,
                   .Creat_BY = Creat_BY,
                   .Mod_DT = Mod_DT,
                   .Mod_BY = Mod_BY,
                   .Activ_YN = Activ_YN,
                   .Transfer_Dtl_ID = Transfer_Dtl_ID,
                   .Inventory_Count_Dtl_ID = Inventory_Count_Dtl_ID,
                   .Inventory_Adjust_Dtl_ID = Inventory_Adjust_Dtl_ID,
                   .Mfg_Order_Dtl_ID = Mfg_Order_Dtl_ID,
                   .Sale_Dtl_ID = Sale_Dtl_ID,
                   .Lot_Dtl_ID = Lot_Dtl_ID,
                   .Product_Exp_DT = Product_Exp_DT,
                   .Discount_DT = Discount_DT,
                   .Last_Sellable_DT = Last_Sellable_DT,
                   .Serial_TX = Serial_TX
                   }

    End Function

#End Region

End Class
