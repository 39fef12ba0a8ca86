' Holds one row of four nullable decimal values and keeps three copies of them: the live fields, a
' snapshot taken by BeginEdit for CancelEdit to restore, and an accepted copy set by AcceptChanges
' and read through the Original properties. LoadDataFromDto passes a dto's values through the
' property setters between StartDataLoad and EndDataLoad, then by default accepts them and loads
' child dtos. GetDto builds a fresh dto from the live values and marks it inserted or changed.
' GetClone copies the values into a new instance with a new GUID.
Imports GalriVik
Imports PosCommon

Public Class V_OnInvoiceQty
    Inherits Global.GalriVik.BaseBizDataObject

#Region "Declarations"

    Private m_DtoGUID As Guid
    Private m_Dto As dtoV_OnInvoiceQty
    Private m_Item_ID As Decimal?
    Private m_Warehouse_ID As Decimal?
    Private m_Qty_NR As Decimal?
    Private m_Kit_Invoice_Dtl_ID As Decimal?

    ''' <summary>
    ''' Edit snapshot, filled by the first BeginEdit of an edit and copied back into the live fields
    ''' by CancelEdit.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldWarehouse_ID As Decimal?
    Private m_OldQty_NR As Decimal?
    Private m_OldKit_Invoice_Dtl_ID As Decimal?

    ''' <summary>
    ''' Accepted values, set from the live fields by AcceptChanges and returned as they are by the
    ''' Original properties; they stay Nothing until the first accept.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgQty_NR As Decimal?
    Private m_OrgKit_Invoice_Dtl_ID As Decimal?

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Runs LoadNew from the base class; the field-taking constructor below does not.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so NotifyPropertyChanged is not called and LoadNew is not run;
    ''' the Original values remain Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Decimal?, ByVal nWarehouse_ID As Decimal?, ByVal nQty_NR As Decimal?, ByVal nKit_Invoice_Dtl_ID As Decimal?)
        m_Item_ID = nItem_ID
        m_Warehouse_ID = nWarehouse_ID
        m_Qty_NR = nQty_NR
        m_Kit_Invoice_Dtl_ID = nKit_Invoice_Dtl_ID
    End Sub

#End Region

#Region "Parent"

    Friend m_ParentList As V_OnInvoiceQtyCollection
    ''' <summary>
    ''' Parent List
    ''' </summary>
    Public Property ParentList() As V_OnInvoiceQtyCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_OnInvoiceQtyCollection)
            m_ParentList = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgKit_Invoice_Dtl_ID = m_Kit_Invoice_Dtl_ID
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot; a second call while already editing keeps the
        ' earlier snapshot, so CancelEdit rolls back to the state before the first call.
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldQty_NR = m_Qty_NR
            m_OldKit_Invoice_Dtl_ID = m_Kit_Invoice_Dtl_ID
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the snapshot straight into the fields, so no property change is reported for
        ' the rolled-back values.
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Qty_NR = m_OldQty_NR
            m_Kit_Invoice_Dtl_ID = m_OldKit_Invoice_Dtl_ID
        End If

        ' Checked whether or not an edit was open: a new object attached to a parent list is taken
        ' out of that list on cancel.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

#End Region

#Region "Properties"

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Item_ID As Decimal?
        Get
            If Not m_Item_ID.HasValue Then Return Nothing
            Return m_Item_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            ' Three cases store and notify: empty to value, value to empty, and one value to a
            ' different one; empty to empty or equal values do neither. Decimal equality ignores
            ' scale, so setting 1.00 when 1.0 is stored leaves 1.0 in place and raises nothing.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Warehouse_ID As Decimal?
        Get
            If Not m_Warehouse_ID.HasValue Then Return Nothing
            Return m_Warehouse_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Not value.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    Public Property Qty_NR As Decimal?
        Get
            If Not m_Qty_NR.HasValue Then Return Nothing
            Return m_Qty_NR.Value
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue And Not value.HasValue Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not value.Equals(m_Qty_NR) Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    Public Property Kit_Invoice_Dtl_ID As Decimal?
        Get
            If Not m_Kit_Invoice_Dtl_ID.HasValue Then Return Nothing
            Return m_Kit_Invoice_Dtl_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Kit_Invoice_Dtl_ID.HasValue Then
                m_Kit_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Kit_Invoice_Dtl_ID")
            ElseIf m_Kit_Invoice_Dtl_ID.HasValue And Not value.HasValue Then
                m_Kit_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Kit_Invoice_Dtl_ID")
            ElseIf value.HasValue AndAlso m_Kit_Invoice_Dtl_ID.HasValue AndAlso Not value.Equals(m_Kit_Invoice_Dtl_ID) Then
                m_Kit_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Kit_Invoice_Dtl_ID")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalItem_ID as Decimal?
        Get 
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID as Decimal?
        Get 
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR as Decimal?
        Get 
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalKit_Invoice_Dtl_ID as Decimal?
        Get 
            Return m_OrgKit_Invoice_Dtl_ID
        End Get
    End Property


    ''' <summary>
    ''' Returns Nothing for every instance, so this row type supplies no key value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region "Load/Collect"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_OnInvoiceQty)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing, since its DtoGUID is read right away. Values go through the
    ''' setters, so only fields that differ from the current ones trigger NotifyPropertyChanged.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_OnInvoiceQty, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Item_ID = dto.Item_ID
        Warehouse_ID = dto.Warehouse_ID
        Qty_NR = dto.Qty_NR
        Kit_Invoice_Dtl_ID = dto.Kit_Invoice_Dtl_ID
        EndDataLoad()
        ' With Accept False the Original properties still report the earlier accepted values
        ' rather than the ones just loaded.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_OnInvoiceQty
        ' A new dto is created on every call rather than updating the loaded one.
        m_Dto = New dtoV_OnInvoiceQty()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence: when IsInserted is true the dto's HasChanges flag is not set
        ' here, whatever HasChanges reports.
        If Me.IsInserted() Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Kit_Invoice_Dtl_ID = Kit_Invoice_Dtl_ID

        GetChildDtos()

        Return m_Dto
    End Function

#End Region

    Public Function GetClone() As V_OnInvoiceQty
        ' The copy starts from the parameterless constructor and gets a new GUID; its parent list,
        ' deleted flag and Original values are not copied, and AcceptChanges is not called on it.
        Dim o As V_OnInvoiceQty = New V_OnInvoiceQty()
        o.DtoGUID = Guid.NewGuid()
        o.Item_ID = Item_ID
        o.Warehouse_ID = Warehouse_ID
        o.Qty_NR = Qty_NR
        o.Kit_Invoice_Dtl_ID = Kit_Invoice_Dtl_ID
        Return o
    End Function
End Class
