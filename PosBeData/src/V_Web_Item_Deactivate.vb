' Holds four values (two strings, two nullable decimals) as a bindable object built on
' BaseBizDataObject. Values come in through the field-setting constructor or LoadDataFromDto, and
' go out through GetDto, which builds a fresh DTO with insert and change flags. Each value is kept
' in three places: the current field, an Old copy that BeginEdit takes for CancelEdit to restore,
' and an Org copy that AcceptChanges takes and the Original properties expose. The setters call
' NotifyPropertyChanged only when the stored value actually changes.
Imports GalriVik
Imports PosCommon
Public Class V_Web_Item_Deactivate
    Inherits BaseBizDataObject
#Region "Variables"
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The last DTO handled, either the one passed to LoadDataFromDto or the one GetDto built; each
    ''' GetDto call replaces it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_Web_Item_Deactivate
    Private m_Web_Location_ID As String
    Private m_Item_ID As Decimal?
    Private m_Web_Inventory_Item_ID As String
    Private m_Web_Link_ID As Decimal?
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit and written back by CancelEdit.
    ''' </summary>
    Private m_OldWeb_Location_ID As String
    Private m_OldItem_ID As Decimal?
    Private m_OldWeb_Inventory_Item_ID As String
    Private m_OldWeb_Link_ID As Decimal?
    ''' <summary>
    ''' Values as of the last AcceptChanges; they stay Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgWeb_Location_ID As String
    Private m_OrgItem_ID As Decimal?
    Private m_OrgWeb_Inventory_Item_ID As String
    Private m_OrgWeb_Link_ID As Decimal?
#End Region
    Public Sub New()
        LoadNew()
    End Sub
#Region "Constructors"
    ''' <summary>
    ''' Writes the fields directly, so it raises no change notifications and skips the LoadNew call
    ''' that the parameterless constructor makes; the Original values stay Nothing until
    ''' AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nWeb_Location_ID As String, ByVal nItem_ID As Decimal?, ByVal nWeb_Inventory_Item_ID As String, ByVal nWeb_Link_ID As Decimal?)
        m_Web_Location_ID = nWeb_Location_ID
        m_Item_ID = nItem_ID
        m_Web_Inventory_Item_ID = nWeb_Inventory_Item_ID
        m_Web_Link_ID = nWeb_Link_ID
    End Sub
#End Region
    Friend m_ParentList As V_Web_Item_DeactivateCollection

    Public Property ParentList As V_Web_Item_DeactivateCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_Web_Item_DeactivateCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Copies the current values into the Org fields before the base class finishes, so the
    ''' Original properties read the values as they stood at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgWeb_Location_ID = m_Web_Location_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
        m_OrgWeb_Link_ID = m_Web_Link_ID
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot; a repeat call while m_Editing is
        ' True keeps the earlier snapshot, so CancelEdit returns to the state before the first
        ' call.
        If Not m_Editing Then
            m_OldWeb_Location_ID = m_Web_Location_ID
            m_OldItem_ID = m_Item_ID
            m_OldWeb_Inventory_Item_ID = m_Web_Inventory_Item_ID
            m_OldWeb_Link_ID = m_Web_Link_ID
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' Restores through the fields, not the setters, so no NotifyPropertyChanged is raised for
        ' the reverted values.
        If m_Editing Then
            m_Web_Location_ID = m_OldWeb_Location_ID
            m_Item_ID = m_OldItem_ID
            m_Web_Inventory_Item_ID = m_OldWeb_Inventory_Item_ID
            m_Web_Link_ID = m_OldWeb_Link_ID
        End If
        ' Runs whether or not an edit was open: a new object that belongs to a list is removed
        ' from that list on cancel.
        If m_NewObject And Not ParentList Is Nothing Then
            ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
#Region "Properties"
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Web_Location_ID As String
        Get
            Return m_Web_Location_ID
        End Get
        Set(ByVal Value As String)
            ' Null and empty count as the same: a branch fires only if exactly one side is empty,
            ' or both are non-empty and differ. Setting "" over Nothing, or Nothing over "",
            ' matches no branch, so the field keeps its old value and nothing is raised.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Location_ID) Then
                m_Web_Location_ID = Value
                NotifyPropertyChanged("Web_Location_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Location_ID) And String.IsNullOrEmpty(Value) Then
                m_Web_Location_ID = Value
                NotifyPropertyChanged("Web_Location_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Location_ID)  Then
                If Not Value.Equals(m_Web_Location_ID) Then
                    m_Web_Location_ID = Value
                    NotifyPropertyChanged("Web_Location_ID")
                End If
            End If
        End Set
    End Property

    Public Property Item_ID As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue  Then
                ' Nullable Equals compares decimal values, so a change in scale alone is ignored:
                ' with 5.0 stored, setting 5.00 finds them equal, keeps 5.0 and raises no
                ' notification.
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same null-or-empty rules as Web_Location_ID; String.Equals is ordinal and
    ''' case-sensitive, so changing "abc" to "ABC" does notify.
    ''' </summary>
    Public Property Web_Inventory_Item_ID As String
        Get
            Return m_Web_Inventory_Item_ID
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Inventory_Item_ID) Then
                m_Web_Inventory_Item_ID = Value
                NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID) And String.IsNullOrEmpty(Value) Then
                m_Web_Inventory_Item_ID = Value
                NotifyPropertyChanged("Web_Inventory_Item_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Inventory_Item_ID)  Then
                If Not Value.Equals(m_Web_Inventory_Item_ID) Then
                    m_Web_Inventory_Item_ID = Value
                    NotifyPropertyChanged("Web_Inventory_Item_ID")
                End If
            End If
        End Set
    End Property

    Public Property Web_Link_ID As Decimal?
        Get
            If Not m_Web_Link_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Web_Link_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Web_Link_ID.HasValue Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf m_Web_Link_ID.HasValue And Not Value.HasValue Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Value.HasValue AndAlso m_Web_Link_ID.HasValue  Then
                If Not Value.Equals(m_Web_Link_ID) Then
                    m_Web_Link_ID = Value
                    NotifyPropertyChanged("Web_Link_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only; only AcceptChanges updates these values.
    ''' </summary>
    Public ReadOnly Property OriginalWeb_Location_ID As String
        Get
            Return m_OrgWeb_Location_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_Inventory_Item_ID As String
        Get
            Return m_OrgWeb_Inventory_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_Link_ID As Decimal?
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property
#End Region
#Region "Methods"
    ''' <summary>
    ''' This object reports no primary key, since PkId is always Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoV_Web_Item_Deactivate)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Assigns through the property setters between StartDataLoad and EndDataLoad, so the setters'
    ''' change checks apply: a DTO value that equals the current one, or is null/empty where the
    ''' current one is also null/empty, leaves the field unchanged.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Web_Item_Deactivate, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Web_Location_ID = dto.Web_Location_ID
        Item_ID = dto.Item_ID
        Web_Inventory_Item_ID = dto.Web_Inventory_Item_ID
        Web_Link_ID = dto.Web_Link_ID
        EndDataLoad()
        ' With Accept True, which the one-argument overload passes, the loaded values become the
        ' Original values. Child DTOs are loaded after this step.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As dtoV_Web_Item_Deactivate
        m_Dto = New dtoV_Web_Item_Deactivate
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges: an inserted object sets only IsInserted,
        ' and HasChanges is set only when the object is not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Web_Location_ID = Web_Location_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Web_Inventory_Item_ID = Web_Inventory_Item_ID
        m_Dto.Web_Link_ID = Web_Link_ID
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' The copy gets its own DtoGUID and the four values through its setters, but not IsDeleted,
    ''' ParentList or the Original values, and AcceptChanges is not called on it.
    ''' </summary>
    Public Function GetClone() As V_Web_Item_Deactivate
        Dim itm As New V_Web_Item_Deactivate
        itm.DtoGUID = Guid.NewGuid
        itm.Web_Location_ID = Web_Location_ID
        itm.Item_ID = Item_ID
        itm.Web_Inventory_Item_ID = Web_Inventory_Item_ID
        itm.Web_Link_ID = Web_Link_ID

        Return itm
    End Function
#End Region
End Class
