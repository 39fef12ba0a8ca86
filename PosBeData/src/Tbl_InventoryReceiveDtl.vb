' Holds one inventory receive detail row as an editable object that keeps three copies of every
' column: the current values, an "Old" copy used to roll back an edit, and an "Org" copy used as
' the accepted baseline. Values come in through the constructors or LoadDataFromDto. They go out
' through GetDto, which builds a transfer object, or GetClone, which builds a detached copy. Edits
' follow a fixed sequence: BeginEdit copies the current values into Old, the property setters
' change the current values, and then CancelEdit restores Old or AcceptChanges copies the current
' values into Org. The property setters call NotifyPropertyChanged only when a stored value
' actually moves between empty, filled or different.
Imports System.Data.Odbc
Imports GoodsDataBaseModule
Imports GalriVik
Imports System.Data.SqlClient
Imports PosCommon
Imports PosCommon.CommonData
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Transactions


Partial Public Class Tbl_InventoryReceiveDtl
    Inherits BaseBizDataObject

#Region "Define Fields"

    ''' <summary>
    ''' Identifies the row's transfer object. It is copied both ways in LoadDataFromDto and GetDto,
    ''' and GetClone gives each copy a new Guid so the copy and the source never share one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last transfer object, either the one passed to LoadDataFromDto or the one built by
    ''' GetDto. GetDto replaces it with a new instance on every call, so an earlier result is never
    ''' updated afterwards.
    ''' </summary>
    Private m_Dto As dtoTbl_InventoryReceiveDtl

    ''' <summary>
    ''' Current column values. The constructor with parameters writes them directly, and everything
    ''' else goes through the property setters. Each nullable field is Nothing until it is assigned.
    ''' </summary>
    Private m_Inventory_Receive_Dtl_ID As Decimal?
    Private m_PO_Dtl_ID As Decimal?
    Private m_Qty_NR As Decimal?
    Private m_Cost_NR As Decimal?
    Private m_Location_ID As Decimal?
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Inventory_Receive_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Case_Qty_NR As Decimal?
    Private m_Product_Exp_DT As DateTime?
    Private m_Discount_DT As DateTime?
    Private m_Last_Sellable_DT As DateTime?
    Private m_Serial_TX As String


    ''' <summary>
    ''' Rollback copy. BeginEdit fills it only when no edit is in progress, and CancelEdit writes it
    ''' back. Outside an edit it may hold values from an earlier edit.
    ''' </summary>
    Private m_OldInventory_Receive_Dtl_ID As Decimal?
    Private m_OldPO_Dtl_ID As Decimal?
    Private m_OldQty_NR As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OldLocation_ID As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldInventory_Receive_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldCase_Qty_NR As Decimal?
    Private m_OldProduct_Exp_DT As DateTime?
    Private m_OldDiscount_DT As DateTime?
    Private m_OldLast_Sellable_DT As DateTime?
    Private m_OldSerial_TX As String

    ''' <summary>
    ''' Accepted baseline, exposed read-only through the Original* properties. Only AcceptChanges
    ''' writes it, and CancelEdit leaves it alone, so a cancelled edit never changes what Original*
    ''' reports.
    ''' </summary>
    Private m_OrgInventory_Receive_Dtl_ID As Decimal?
    Private m_OrgPO_Dtl_ID As Decimal?
    Private m_OrgQty_NR As Decimal?
    Private m_OrgCost_NR As Decimal?
    Private m_OrgLocation_ID As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgInventory_Receive_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgCase_Qty_NR As Decimal?
    Private m_OrgProduct_Exp_DT As DateTime?
    Private m_OrgDiscount_DT As DateTime?
    Private m_OrgLast_Sellable_DT As DateTime?
    Private m_OrgSerial_TX As String

    ''' <summary>
    ''' Owning collection. It is Friend so the collection's code can set it directly. CancelEdit
    ''' reads it to take a new, unsaved row back out of the list. It stays Nothing for a row that is
    ''' not in any collection.
    ''' </summary>
    Friend m_ParentList As Tbl_InventoryReceiveDtlCollection

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Calls LoadNew after the base constructor so that defaults are set on a fully built base
    ''' object. GetClone relies on this constructor, so a clone also starts from these defaults
    ''' before its initializer runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' set defaults for members
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of through the setters, so it raises no change
    ''' notifications. It does not call LoadNew, and the Old and Org copies stay Nothing, so every
    ''' Original* property returns Nothing until AcceptChanges is called. VB inserts an implicit
    ''' call to the parameterless base constructor here.
    ''' </summary>
    Public Sub New(ByVal nInventory_Receive_Dtl_ID As Decimal?, ByVal nPO_Dtl_ID As Decimal?, ByVal nQty_NR As Decimal?, ByVal nCost_NR As Decimal?, ByVal nLocation_ID As Decimal?, ByVal nCreat_DT As DateTime?, ByVal nCreat_BY As String, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nInventory_Receive_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nCase_Qty_NR As Decimal?, ByVal nProduct_Exp_DT As DateTime?, ByVal nDiscount_DT As DateTime?, ByVal nLast_Sellable_DT As DateTime?, ByVal nSerial_TX As String)
        ' set members to initial values
        m_Inventory_Receive_Dtl_ID = nInventory_Receive_Dtl_ID
        m_PO_Dtl_ID = nPO_Dtl_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Location_ID = nLocation_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_Item_ID = nItem_ID
        m_Case_Qty_NR = nCase_Qty_NR
        m_Product_Exp_DT = nProduct_Exp_DT
        m_Discount_DT = nDiscount_DT
        m_Last_Sellable_DT = nLast_Sellable_DT
        m_Serial_TX = nSerial_TX
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Plain accessor for m_ParentList. Setting it to Nothing stops CancelEdit from removing the
    ''' row from any list.
    ''' </summary>
    Public Property ParentList As Tbl_InventoryReceiveDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As Tbl_InventoryReceiveDtlCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Copies every current value into the Org baseline before calling the base implementation, so
    ''' the Original* properties already match the current values by the time the base AcceptChanges
    ''' runs. For example, after Qty_NR changes from 5 to 7 and AcceptChanges is called,
    ''' OriginalQty_NR returns 7.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
        m_OrgPO_Dtl_ID = m_PO_Dtl_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgDiscount_DT = m_Discount_DT
        m_OrgLast_Sellable_DT = m_Last_Sellable_DT
        m_OrgSerial_TX = m_Serial_TX
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The m_Editing guard keeps the first snapshot when BeginEdit is called again in the middle of
    ''' an edit. For example, BeginEdit with Qty_NR at 5, then a change to 7, then BeginEdit again
    ''' leaves the Old copy at 5, and CancelEdit restores 5 rather than 7. m_Editing is set on every
    ''' call.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_OldInventory_Receive_Dtl_ID = m_Inventory_Receive_Dtl_ID
            m_OldPO_Dtl_ID = m_PO_Dtl_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_ID = m_Location_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldItem_ID = m_Item_ID
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldDiscount_DT = m_Discount_DT
            m_OldLast_Sellable_DT = m_Last_Sellable_DT
            m_OldSerial_TX = m_Serial_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back only while an edit is open, so calling CancelEdit without BeginEdit leaves the
    ''' values as they are. The rollback writes the fields directly, so no change notifications are
    ''' raised for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Inventory_Receive_Dtl_ID = m_OldInventory_Receive_Dtl_ID
            m_PO_Dtl_ID = m_OldPO_Dtl_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Location_ID = m_OldLocation_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_Item_ID = m_OldItem_ID
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_Discount_DT = m_OldDiscount_DT
            m_Last_Sellable_DT = m_OldLast_Sellable_DT
            m_Serial_TX = m_OldSerial_TX
        End If
        ' This check sits outside the m_Editing test. A new row that is in a collection is removed
        ' from that collection on every CancelEdit, whether or not an edit was open. The row's own
        ' fields are not cleared.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Closing the edit here lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub


#End Region

#Region "Properties"

    ''' <summary>
    ''' Unlike the column properties, this setter raises no change notification.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            ' Code to set field value
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the field as it is: Nothing when empty, otherwise the same number.
    ''' </summary>
    Public Property Inventory_Receive_Dtl_ID() As Decimal?
        Get
            If Not m_Inventory_Receive_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Receive_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same three-case setter as Inventory_Receive_Dtl_ID: it notifies only when the value goes
    ''' between empty and filled or becomes a different number.
    ''' </summary>
    Public Property PO_Dtl_ID() As Decimal?
        Get
            If Not m_PO_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return m_PO_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
            If Value.HasValue And Not m_PO_Dtl_ID.HasValue Then
                m_PO_Dtl_ID = Value
                NotifyPropertyChanged("PO_Dtl_ID")
            ElseIf m_PO_Dtl_ID.HasValue And Not Value.HasValue Then
                m_PO_Dtl_ID = Value
                NotifyPropertyChanged("PO_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_PO_Dtl_ID.HasValue AndAlso Not Value.Equals(m_PO_Dtl_ID) Then
                m_PO_Dtl_ID = Value
                NotifyPropertyChanged("PO_Dtl_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Decimal equality ignores trailing zeros, so setting 5.0 over 5 counts as equal and leaves
    ''' the stored value and its scale unchanged.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same Decimal comparison as Qty_NR. A change from 1.50 to 1.5 is neither stored nor notified.
    ''' </summary>
    Public Property Cost_NR() As Decimal?
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same three-case setter. A location that goes from empty to 0 still notifies, because 0 is a
    ''' value.
    ''' </summary>
    Public Property Location_ID() As Decimal?
        Get
            If Not m_Location_ID.HasValue Then
                Return Nothing
            Else
                Return m_Location_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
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


    ''' <summary>
    ''' DateTime? equality compares the full value, so a change of a single tick counts as a change
    ''' and notifies.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Code to set field value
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


    ''' <summary>
    ''' String setters treat Nothing and "" as the same empty state. Going from Nothing to "", or
    ''' from "" to Nothing, is not stored and raises nothing, so the field keeps whichever empty
    ''' form it already had. Non-empty strings are compared with String.Equals, which is ordinal and
    ''' case-sensitive, so changing "abc" to "ABC" is stored and notified.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Code to set field value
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


    ''' <summary>
    ''' Same three-case nullable setter as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same empty-equals-empty string rule as Creat_BY. Setting "" over "x" stores "" rather than
    ''' Nothing.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Code to set field value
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


    ''' <summary>
    ''' Same string rule. Nothing in this setter checks the value, so any text, of any length or
    ''' case, is accepted.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Code to set field value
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
    ''' Same three-case nullable setter. GetClone copies this value, so a clone keeps the same value
    ''' here as the source row.
    ''' </summary>
    Public Property Inventory_Receive_ID() As Decimal?
        Get
            If Not m_Inventory_Receive_ID.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Receive_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
            If Value.HasValue And Not m_Inventory_Receive_ID.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf m_Inventory_Receive_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_Receive_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Receive_ID) Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same three-case nullable setter used for the other IDs.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same Decimal comparison as Qty_NR. The setter has no bound or sign check.
    ''' </summary>
    Public Property Case_Qty_NR() As Decimal?
        Get
            If Not m_Case_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Case_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Code to set field value
            If Value.HasValue And Not m_Case_Qty_NR.HasValue Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf m_Case_Qty_NR.HasValue And Not Value.HasValue Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Case_Qty_NR.HasValue AndAlso Not Value.Equals(m_Case_Qty_NR) Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The three date properties that follow each use their own setter, and nothing compares them
    ''' with one another, so any order among them is accepted.
    ''' </summary>
    Public Property Product_Exp_DT() As DateTime?
        Get
            If Not m_Product_Exp_DT.HasValue Then
                Return Nothing
            Else
                Return m_Product_Exp_DT.Value
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same three-case DateTime? setter as Product_Exp_DT.
    ''' </summary>
    Public Property Discount_DT() As DateTime?
        Get
            If Not m_Discount_DT.HasValue Then
                Return Nothing
            Else
                Return m_Discount_DT.Value
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same three-case DateTime? setter as Product_Exp_DT.
    ''' </summary>
    Public Property Last_Sellable_DT() As DateTime?
        Get
            If Not m_Last_Sellable_DT.HasValue Then
                Return Nothing
            Else
                Return m_Last_Sellable_DT.Value
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Code to set field value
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


    ''' <summary>
    ''' Same string rule as Creat_BY. Whitespace is not trimmed, so " " counts as non-empty and is
    ''' stored.
    ''' </summary>
    Public Property Serial_TX() As String
        Get
            Return m_Serial_TX
        End Get
        Set(ByVal Value As String)
            ' Code to set field value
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


    ''' <summary>
    ''' The Original* properties return the Org baseline. They are Nothing until the first
    ''' AcceptChanges, which runs either directly or through LoadDataFromDto with Accept set to
    ''' True.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Receive_Dtl_ID() As Decimal?
        Get
            Return m_OrgInventory_Receive_Dtl_ID
        End Get
    End Property


    Public ReadOnly Property OriginalPO_Dtl_ID() As Decimal?
        Get
            Return m_OrgPO_Dtl_ID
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


    Public ReadOnly Property OriginalLocation_ID() As Decimal?
        Get
            Return m_OrgLocation_ID
        End Get
    End Property


    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property


    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property


    Public ReadOnly Property OriginalMod_DT() As DateTime?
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


    Public ReadOnly Property OriginalInventory_Receive_ID() As Decimal?
        Get
            Return m_OrgInventory_Receive_ID
        End Get
    End Property


    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property


    Public ReadOnly Property OriginalCase_Qty_NR() As Decimal?
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property


    Public ReadOnly Property OriginalProduct_Exp_DT() As DateTime?
        Get
            Return m_OrgProduct_Exp_DT
        End Get
    End Property


    Public ReadOnly Property OriginalDiscount_DT() As DateTime?
        Get
            Return m_OrgDiscount_DT
        End Get
    End Property


    Public ReadOnly Property OriginalLast_Sellable_DT() As DateTime?
        Get
            Return m_OrgLast_Sellable_DT
        End Get
    End Property


    Public ReadOnly Property OriginalSerial_TX() As String
        Get
            Return m_OrgSerial_TX
        End Get
    End Property

    ''' <summary>
    ''' Returns the key through the property getter. A Decimal? with no value boxes to Nothing, so
    ''' an unsaved row with no ID gives a PkId of Nothing rather than a boxed zero.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object


        Get
            Return Inventory_Receive_Dtl_ID
        End Get


    End Property

#End Region

#Region "Load from DTO"
    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTbl_InventoryReceiveDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because it is read right after StartDataLoad. The columns are
    ''' assigned through the property setters, between StartDataLoad and EndDataLoad, so the
    ''' empty-equals-empty rules still apply. For example, loading "" into a string field that holds
    ''' Nothing leaves it Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTbl_InventoryReceiveDtl, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        ' IsDeleted is copied from the transfer object, while IsInserted and HasChanges are not
        ' copied here.
        IsDeleted = dto.IsDeleted
        Inventory_Receive_Dtl_ID = dto.Inventory_Receive_Dtl_ID
            PO_Dtl_ID = dto.PO_Dtl_ID
            Qty_NR = dto.Qty_NR
            Cost_NR = dto.Cost_NR
            Location_ID = dto.Location_ID
            Creat_DT = dto.Creat_DT
            Creat_BY = dto.Creat_BY
            Mod_DT = dto.Mod_DT
            Mod_BY = dto.Mod_BY
            Activ_YN = dto.Activ_YN
            Inventory_Receive_ID = dto.Inventory_Receive_ID
            Item_ID = dto.Item_ID
            Case_Qty_NR = dto.Case_Qty_NR
            Product_Exp_DT = dto.Product_Exp_DT
            Discount_DT = dto.Discount_DT
            Last_Sellable_DT = dto.Last_Sellable_DT
            Serial_TX = dto.Serial_TX

            EndDataLoad()
        ' With Accept set to False the Org baseline keeps its earlier values, so OriginalQty_NR
        ' still shows the pre-load value while Qty_NR shows the loaded one. With True both match.
        If Accept Then AcceptChanges()
        ' Runs after the baseline is settled, so child loading happens once the scalar state is
        ' complete.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new transfer object on each call instead of reusing the one from the last load.
    ''' </summary>
    Public Function GetDto() As dtoTbl_InventoryReceiveDtl
        m_Dto = New dtoTbl_InventoryReceiveDtl

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' IsInserted takes priority: an inserted row gets IsInserted = True and its HasChanges
        ' flag is left at its default, even if it has since been edited. Only a row that is not
        ' inserted reports HasChanges.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Inventory_Receive_Dtl_ID = Me.Inventory_Receive_Dtl_ID
        m_Dto.PO_Dtl_ID = Me.PO_Dtl_ID
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Location_ID = Me.Location_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Inventory_Receive_ID = Me.Inventory_Receive_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Case_Qty_NR = Me.Case_Qty_NR
        m_Dto.Product_Exp_DT = Me.Product_Exp_DT
        m_Dto.Discount_DT = Me.Discount_DT
        m_Dto.Last_Sellable_DT = Me.Last_Sellable_DT
        m_Dto.Serial_TX = Me.Serial_TX


        ' Runs only after every column has been copied into m_Dto, so it works with a fully
        ' populated instance.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Uses the default constructor, so LoadNew runs first, and the initializer then assigns each
    ''' column through its setter, which can raise notifications. IsDeleted, ParentList and the Old
    ''' and Org copies are not carried over, so every Original* property of the clone returns
    ''' Nothing until AcceptChanges is called. The new Guid keeps the clone's transfer object
    ''' distinct from the source's.
    ''' </summary>
    Public Function GetClone() As Tbl_InventoryReceiveDtl
        Return New Tbl_InventoryReceiveDtl With {.DtoGUID = Guid.NewGuid(),
            .Inventory_Receive_Dtl_ID = Me.Inventory_Receive_Dtl_ID,
            .PO_Dtl_ID = Me.PO_Dtl_ID,
            .Qty_NR = Me.Qty_NR,
            .Cost_NR = Me.Cost_NR,
            .Location_ID = Me.Location_ID,
            .Creat_DT = Me.Creat_DT,
            .Creat_BY = Me.Creat_BY,
            .Mod_DT = Me.Mod_DT,
            .Mod_BY = Me.Mod_BY,
            .Activ_YN = Me.Activ_YN,
            .Inventory_Receive_ID = Me.Inventory_Receive_ID,
            .Item_ID = Me.Item_ID,
            .Case_Qty_NR = Me.Case_Qty_NR,
            .Product_Exp_DT = Me.Product_Exp_DT,
            .Discount_DT = Me.Discount_DT,
            .Last_Sellable_DT = Me.Last_Sellable_DT,
            .Serial_TX = Me.Serial_TX
                                }
    End Function

#End Region

End Class
