' Represents one row of a warehouse inventory expiration report and moves it between a dto and
' property-change-aware fields. Each of the fourteen columns is held three times: the current
' value behind the public properties, an Old snapshot that BeginEdit takes and CancelEdit
' restores, and an Org baseline that AcceptChanges sets and the Original* properties expose. Data
' comes in through LoadDataFromDto, which routes every value through the property setters between
' StartDataLoad and EndDataLoad and then accepts by default. It goes out through GetDto, which
' builds a fresh dto flagged as inserted or changed. GetClone copies the values into a new row
' with a new DtoGUID.
#Region "Imports block"

Option Explicit On
Option Infer On
Option Strict On

Imports GalriVik
Imports PosCommon
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports PosEmitter
Imports FileHelpers

#End Region

''' <summary>
''' The row keeps no key of its own (PkId is Nothing). Edit and lifecycle state (m_Editing,
''' m_NewObject, IsDeleted, IsInserted, HasChanges) is inherited from BaseBizDataObject, and the
''' methods here read or set it alongside their own three sets of column fields.
''' </summary>
Public Class V_WarehouseInventoryExpirationReport
    Inherits BaseBizDataObject

#Region "Variables block"

    ''' <summary>
    ''' Identity carried to and from the dto. GetClone gives the copy a new value, so a clone never
    ''' shares it with its source.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto most recently loaded by LoadDataFromDto or built by GetDto. Each GetDto call
    ''' replaces it with a new instance rather than updating the old one.
    ''' </summary>
    Private m_Dto As dtoV_WarehouseInventoryExpirationReport
    ''' <summary>
    ''' Current column values start here. The public properties read and write these fields, and
    ''' they are the values sent out by GetDto.
    ''' </summary>
    Private m_Amnt_Nr As Nullable(Of Decimal)

    Private m_amnt_available As Nullable(Of Decimal)

    Private m_Dept_ID As Nullable(Of Decimal)

    Private m_Dept_Name_Tx As String

    Private m_Warehouse_ID As Nullable(Of Decimal)

    Private m_Warehouse_Name_TX As String

    Private m_Category_ID As Nullable(Of Decimal)

    Private m_catname As String

    Private m_Sub_Category_ID As Nullable(Of Decimal)

    Private m_subcatname As String

    Private m_Item_ID As Nullable(Of Decimal)

    Private m_Name_TX As String

    Private m_Product_Exp_DT As Nullable(Of Date)

    Private m_upc_tx As String

    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit. It is only meaningful while
    ''' m_Editing is set; outside an edit it may hold values from an earlier edit.
    ''' </summary>
    Private m_OldAmnt_Nr As Nullable(Of Decimal)
    Private m_Oldamnt_available As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept_Name_Tx As String
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_Oldcatname As String
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_Oldsubcatname As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldProduct_Exp_DT As Nullable(Of Date)
    Private m_Oldupc_tx As String
    ''' <summary>
    ''' Baseline written only by AcceptChanges and exposed through the Original* properties.
    ''' Nullable and string fields default to Nothing, so these read Nothing until the first
    ''' AcceptChanges.
    ''' </summary>
    Private m_OrgAmnt_Nr As Nullable(Of Decimal)
    Private m_Orgamnt_available As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDept_Name_Tx As String
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_Orgcatname As String
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_Orgsubcatname As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgProduct_Exp_DT As Nullable(Of Date)
    Private m_Orgupc_tx As String

    ' parent list object
    Friend m_ParentList As V_WarehouseInventoryExpirationReportCollection

#End Region

#Region "Constructors and initializers block"

    ''' <summary>
    ''' Hands initialisation to the inherited LoadNew. The value constructor below does not call
    ''' LoadNew, so the two ways of building a row do not start from the same state.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of going through the setters, so no change notifications
    ''' are raised. The Org and Old copies stay Nothing until AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New(nAmnt_Nr As Nullable(Of Decimal), namnt_available As Nullable(Of Decimal), nDept_ID As Nullable(Of Decimal), nDept_Name_Tx As String, nWarehouse_ID As Nullable(Of Decimal), nWarehouse_Name_TX As String, nCategory_ID As Nullable(Of Decimal), ncatname As String, nSub_Category_ID As Nullable(Of Decimal), nsubcatname As String, nItem_ID As Nullable(Of Decimal), nName_TX As String, nProduct_Exp_DT As Nullable(Of Date), nupc_tx As String)
        m_Amnt_Nr = nAmnt_Nr
        m_amnt_available = namnt_available
        m_Dept_ID = nDept_ID
        m_Dept_Name_Tx = nDept_Name_Tx
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Category_ID = nCategory_ID
        m_catname = ncatname
        m_Sub_Category_ID = nSub_Category_ID
        m_subcatname = nsubcatname
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Product_Exp_DT = nProduct_Exp_DT
        m_upc_tx = nupc_tx
    End Sub

#End Region

#Region "Persistence methods block"

    ''' <summary>
    ''' CancelEdit reads this list to drop a row that is still new, so a row that should vanish on
    ''' cancel needs it set.
    ''' </summary>
    Public Property ParentList As V_WarehouseInventoryExpirationReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_WarehouseInventoryExpirationReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org baseline before the base call. For example, if
    ''' Amnt_Nr is changed from 5 to 7, OriginalAmnt_Nr keeps its earlier baseline until this runs,
    ''' then reads 7.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgAmnt_Nr = m_Amnt_Nr
        m_Orgamnt_available = m_amnt_available
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_Tx = m_Dept_Name_Tx
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_Orgcatname = m_catname
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_Orgsubcatname = m_subcatname
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_Orgupc_tx = m_upc_tx
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is already open, so repeated BeginEdit calls keep
    ''' the first snapshot. For example, with Dept_ID at 3: BeginEdit, set it to 4, BeginEdit again,
    ''' then CancelEdit restores 3, not 4.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldAmnt_Nr = m_Amnt_Nr
            m_Oldamnt_available = m_amnt_available
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_Tx = m_Dept_Name_Tx
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_Oldcatname = m_catname
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_Oldsubcatname = m_subcatname
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_Oldupc_tx = m_upc_tx
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so restoring the snapshot raises no change notifications. The
    ''' restore happens only inside an open edit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Amnt_Nr = m_OldAmnt_Nr
            m_amnt_available = m_Oldamnt_available
            m_Dept_ID = m_OldDept_ID
            m_Dept_Name_Tx = m_OldDept_Name_Tx
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Category_ID = m_OldCategory_ID
            m_catname = m_Oldcatname
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_subcatname = m_Oldsubcatname
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_upc_tx = m_Oldupc_tx
        End If

        ' This check sits outside the m_Editing test, so a new row with a parent list is removed
        ' from that list even when CancelEdit is called without a prior BeginEdit.
        If (m_NewObject AndAlso (Not m_ParentList Is Nothing)) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub


#End Region

#Region "Public properties block"

    ''' <summary>
    ''' Plain accessor with no change notification. LoadDataFromDto and GetClone both set it.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back Nothing or a fresh Nullable that wraps the same value. The setter's
    ''' three branches cover empty to value, value to empty, and value to a different value. Empty
    ''' to empty and equal values change nothing and raise nothing.
    ''' </summary>
    Public Property Amnt_Nr As Nullable(Of Decimal)
        Get
            If (Not m_Amnt_Nr.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Amnt_Nr.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue AndAlso Not m_Amnt_Nr.HasValue) Then
                m_Amnt_Nr = value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf (Not value.HasValue AndAlso m_Amnt_Nr.HasValue) Then
                m_Amnt_Nr = value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf (value.HasValue AndAlso m_Amnt_Nr.HasValue AndAlso Not value.Equals(m_Amnt_Nr)) Then
                m_Amnt_Nr = value
                NotifyPropertyChanged("Amnt_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same compare-then-notify pattern as Amnt_Nr. Notifications carry the property
    ''' name exactly as spelled, lower case included.
    ''' </summary>
    Public Property amnt_available As Nullable(Of Decimal)
        Get
            If (Not m_amnt_available.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_amnt_available.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue AndAlso Not m_amnt_available.HasValue) Then
                m_amnt_available = value
                NotifyPropertyChanged("amnt_available")
            ElseIf (Not value.HasValue AndAlso m_amnt_available.HasValue) Then
                m_amnt_available = value
                NotifyPropertyChanged("amnt_available")
            ElseIf (value.HasValue AndAlso m_amnt_available.HasValue AndAlso Not value.Equals(m_amnt_available)) Then
                m_amnt_available = value
                NotifyPropertyChanged("amnt_available")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern: storing Nothing over a value notifies, and storing Nothing over
    ''' Nothing is silent.
    ''' </summary>
    Public Property Dept_ID As Nullable(Of Decimal)
        Get
            If (Not m_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue AndAlso Not m_Dept_ID.HasValue) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Not value.HasValue AndAlso m_Dept_ID.HasValue) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID)) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The string setters treat Nothing and "" as one empty state. With the field at Nothing,
    ''' setting "" matches no branch, so the field stays Nothing and nothing is notified.
    ''' </summary>
    Public Property Dept_Name_Tx As String
        Get
            Return m_Dept_Name_Tx
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Dept_Name_Tx)) Then
                m_Dept_Name_Tx = value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf (String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_Tx)) Then
                m_Dept_Name_Tx = value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_Tx) AndAlso Not value.Equals(m_Dept_Name_Tx)) Then
                m_Dept_Name_Tx = value
                NotifyPropertyChanged("Dept_Name_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable pattern as the other ID columns.
    ''' </summary>
    Public Property Warehouse_ID As Nullable(Of Decimal)
        Get
            If (Not m_Warehouse_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue AndAlso Not m_Warehouse_ID.HasValue) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (Not value.HasValue AndAlso m_Warehouse_ID.HasValue) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID)) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules as Dept_Name_Tx: a switch between Nothing and "" is neither stored nor
    ''' notified.
    ''' </summary>
    Public Property Warehouse_Name_TX As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same compare-then-notify nullable pattern.
    ''' </summary>
    Public Property Category_ID As Nullable(Of Decimal)
        Get
            If (Not m_Category_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue AndAlso Not m_Category_ID.HasValue) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Not value.HasValue AndAlso m_Category_ID.HasValue) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID)) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules. A differently cased name is stored and notified.
    ''' </summary>
    Public Property catname As String
        Get
            Return m_catname
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_catname)) Then
                m_catname = value
                NotifyPropertyChanged("catname")
            ElseIf (String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_catname)) Then
                m_catname = value
                NotifyPropertyChanged("catname")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_catname) AndAlso Not value.Equals(m_catname)) Then
                m_catname = value
                NotifyPropertyChanged("catname")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same compare-then-notify nullable pattern.
    ''' </summary>
    Public Property Sub_Category_ID As Nullable(Of Decimal)
        Get
            If (Not m_Sub_Category_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue AndAlso Not m_Sub_Category_ID.HasValue) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Not value.HasValue AndAlso m_Sub_Category_ID.HasValue) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules as the other text columns.
    ''' </summary>
    Public Property subcatname As String
        Get
            Return m_subcatname
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_subcatname)) Then
                m_subcatname = value
                NotifyPropertyChanged("subcatname")
            ElseIf (String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_subcatname)) Then
                m_subcatname = value
                NotifyPropertyChanged("subcatname")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_subcatname) AndAlso Not value.Equals(m_subcatname)) Then
                m_subcatname = value
                NotifyPropertyChanged("subcatname")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same compare-then-notify nullable pattern.
    ''' </summary>
    Public Property Item_ID As Nullable(Of Decimal)
        Get
            If (Not m_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue AndAlso Not m_Item_ID.HasValue) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Not value.HasValue AndAlso m_Item_ID.HasValue) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID)) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules. Clearing to "" from a non-empty value stores "" and notifies.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date equality compares the full timestamp. A change in time of day alone, with the calendar
    ''' day the same, still counts as a change and notifies.
    ''' </summary>
    Public Property Product_Exp_DT As Nullable(Of Date)
        Get
            If (Not m_Product_Exp_DT.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Product_Exp_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of Date))
            If (value.HasValue AndAlso Not m_Product_Exp_DT.HasValue) Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf (Not value.HasValue AndAlso m_Product_Exp_DT.HasValue) Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf (value.HasValue AndAlso m_Product_Exp_DT.HasValue AndAlso Not value.Equals(m_Product_Exp_DT)) Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules. Only a transition between empty and non-empty, or a case-sensitive
    ''' difference, stores and notifies.
    ''' </summary>
    Public Property upc_tx As String
        Get
            Return m_upc_tx
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_upc_tx)) Then
                m_upc_tx = value
                NotifyPropertyChanged("upc_tx")
            ElseIf (String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_upc_tx)) Then
                m_upc_tx = value
                NotifyPropertyChanged("upc_tx")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_upc_tx) AndAlso Not value.Equals(m_upc_tx)) Then
                m_upc_tx = value
                NotifyPropertyChanged("upc_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the Org baseline as it stands. Before any AcceptChanges they
    ''' return Nothing, and they do not follow edits until AcceptChanges runs again.
    ''' </summary>
    Public ReadOnly Property OriginalAmnt_Nr As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_Nr
        End Get
    End Property

    Public ReadOnly Property Originalamnt_available As Nullable(Of Decimal)
        Get
            Return m_Orgamnt_available
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Name_Tx As String
        Get
            Return m_OrgDept_Name_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property Originalcatname As String
        Get
            Return m_Orgcatname
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property Originalsubcatname As String
        Get
            Return m_Orgsubcatname
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalProduct_Exp_DT As Nullable(Of Date)
        Get
            Return m_OrgProduct_Exp_DT
        End Get
    End Property

    Public ReadOnly Property Originalupc_tx As String
        Get
            Return m_Orgupc_tx
        End Get
    End Property

    ''' <summary>
    ''' Returns no key, so code that identifies rows by PkId cannot tell these rows apart by it.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "Bitmask properties block"

#End Region

#Region "Dto related Methods block"

    ''' <summary>
    ''' Passes Accept as True, so a loaded row's Original* values match the dto straight away.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_WarehouseInventoryExpirationReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. The first read of dto.DtoGUID happens after StartDataLoad, so a
    ''' Nothing dto throws before EndDataLoad is reached. The values go through the setters, so
    ''' their rules apply: a "" text in the dto over a stored Nothing leaves Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_WarehouseInventoryExpirationReport, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is copied from the dto. GetDto sends it back, so a deletion marked in the dto
        ' survives a load and return.
        Me.IsDeleted = dto.IsDeleted
        Me.Amnt_Nr = dto.Amnt_Nr
        Me.amnt_available = dto.amnt_available
        Me.Dept_ID = dto.Dept_ID
        Me.Dept_Name_Tx = dto.Dept_Name_Tx
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Category_ID = dto.Category_ID
        Me.catname = dto.catname
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.subcatname = dto.subcatname
        Me.Item_ID = dto.Item_ID
        Me.Name_TX = dto.Name_TX
        Me.Product_Exp_DT = dto.Product_Exp_DT
        Me.upc_tx = dto.upc_tx
        EndDataLoad()
        ' With Accept False, the Org baseline keeps its earlier values, so Original* then differs
        ' from the freshly loaded values.
        If Accept Then AcceptChanges()
        ' Runs after AcceptChanges, so the row's own baseline is already updated when the child
        ' dtos are loaded.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call, replacing m_Dto, and reads each value back through the
    ''' getters.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_WarehouseInventoryExpirationReport
        m_Dto = New dtoV_WarehouseInventoryExpirationReport()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority. An inserted row that also has changes is flagged only as
        ' inserted, and HasChanges is not set here.
        If (IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (HasChanges) Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Amnt_Nr = Me.Amnt_Nr
        m_Dto.amnt_available = Me.amnt_available
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept_Name_Tx = Me.Dept_Name_Tx
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.catname = Me.catname
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.subcatname = Me.subcatname
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Product_Exp_DT = Me.Product_Exp_DT
        m_Dto.upc_tx = Me.upc_tx
        ' Called after every field has been copied and just before m_Dto is returned.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The new row is built with the parameterless constructor, so LoadNew runs first. Values then
    ''' go through the setters, so notifications and the empty-string rules apply on the copy.
    ''' IsDeleted, ParentList and the Org and Old copies are not carried over, and no AcceptChanges
    ''' is run on the copy.
    ''' </summary>
    Public Function GetClone() As V_WarehouseInventoryExpirationReport
        Dim tmp = New V_WarehouseInventoryExpirationReport()
        ' A new GUID keeps the clone's dto identity separate from its source's, so the two are not
        ' taken for the same row.
        tmp.DtoGUID = Guid.NewGuid()
        tmp.Amnt_Nr = Me.Amnt_Nr
        tmp.amnt_available = Me.amnt_available
        tmp.Dept_ID = Me.Dept_ID
        tmp.Dept_Name_Tx = Me.Dept_Name_Tx
        tmp.Warehouse_ID = Me.Warehouse_ID
        tmp.Warehouse_Name_TX = Me.Warehouse_Name_TX
        tmp.Category_ID = Me.Category_ID
        tmp.catname = Me.catname
        tmp.Sub_Category_ID = Me.Sub_Category_ID
        tmp.subcatname = Me.subcatname
        tmp.Item_ID = Me.Item_ID
        tmp.Name_TX = Me.Name_TX
        tmp.Product_Exp_DT = Me.Product_Exp_DT
        tmp.upc_tx = Me.upc_tx
        Return tmp
    End Function

#End Region

End Class
