' Holds eleven values (IDs, dates, user strings, YN flags and counts) as a bindable object built
' on BaseBizDataObject, with Warehouse_Item_Detail_ID serving as PkId. Values come in through the
' field-setting constructor or LoadDataFromDto and go out through GetDto, which builds a fresh DTO
' with insert and change flags. Each value is kept three times: the current field, an Old copy
' that BeginEdit takes and CancelEdit writes back, and an Org copy that AcceptChanges takes and
' the Original properties expose. The setters call NotifyPropertyChanged only when the stored
' value actually changes.
Imports GalriVik
Imports PosCommon
Public Class WarehouseItemDetail
    Inherits BaseBizDataObject
#Region "Variables"
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The last DTO handled, either the one passed to LoadDataFromDto or the one GetDto built; each
    ''' GetDto call replaces it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoWarehouseItemDetail
    Private m_Warehouse_Item_Detail_ID As Decimal?
    Private m_Warehouse_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Activ_YN As String
    Private m_Skid_NR As Decimal?
    Private m_Warehouse_Case_Qty_NR As Decimal?
    Private m_Primary_Warehouse_YN As String
    ''' <summary>
    ''' Edit snapshot: the first BeginEdit fills these and CancelEdit copies them back into the
    ''' current fields.
    ''' </summary>
    Private m_OldWarehouse_Item_Detail_ID As Decimal?
    Private m_OldWarehouse_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldActiv_YN As String
    Private m_OldSkid_NR As Decimal?
    Private m_OldWarehouse_Case_Qty_NR As Decimal?
    Private m_OldPrimary_Warehouse_YN As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties; they stay Nothing
    ''' until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgWarehouse_Item_Detail_ID As Decimal?
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgSkid_NR As Decimal?
    Private m_OrgWarehouse_Case_Qty_NR As Decimal?
    Private m_OrgPrimary_Warehouse_YN As String
#End Region
    Public Sub New()
        LoadNew()
    End Sub
#Region "Constructors"
    ''' <summary>
    ''' Sets all eleven fields directly, so it raises no notifications, skips the LoadNew call of
    ''' the parameterless constructor and leaves the Original values at Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nWarehouse_Item_Detail_ID As Decimal?, ByVal nWarehouse_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, ByVal nCreat_DT As DateTime?, ByVal nCreat_BY As String, ByVal nActiv_YN As String, ByVal nSkid_NR As Decimal?, ByVal nWarehouse_Case_Qty_NR As Decimal?, ByVal nPrimary_Warehouse_YN As String)
        m_Warehouse_Item_Detail_ID = nWarehouse_Item_Detail_ID
        m_Warehouse_ID = nWarehouse_ID
        m_Item_ID = nItem_ID
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Activ_YN = nActiv_YN
        m_Skid_NR = nSkid_NR
        m_Warehouse_Case_Qty_NR = nWarehouse_Case_Qty_NR
        m_Primary_Warehouse_YN = nPrimary_Warehouse_YN
    End Sub
#End Region
    ''' <summary>
    ''' Collection this object belongs to; CancelEdit uses it to remove a new object. Friend access
    ''' lets assembly code set it without the property.
    ''' </summary>
    Friend m_ParentList As WarehouseItemDetailCollection

    Public Property ParentList As WarehouseItemDetailCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As WarehouseItemDetailCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Copies every current value into its Org field before the base class finishes, so later
    ''' changes can be measured against these values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgWarehouse_Item_Detail_ID = m_Warehouse_Item_Detail_ID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgSkid_NR = m_Skid_NR
        m_OrgWarehouse_Case_Qty_NR = m_Warehouse_Case_Qty_NR
        m_OrgPrimary_Warehouse_YN = m_Primary_Warehouse_YN
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot; a repeat call while m_Editing is True keeps
        ' the earlier one, so CancelEdit goes back to the state before the first call.
        If Not m_Editing Then
            m_OldWarehouse_Item_Detail_ID = m_Warehouse_Item_Detail_ID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldItem_ID = m_Item_ID
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldSkid_NR = m_Skid_NR
            m_OldWarehouse_Case_Qty_NR = m_Warehouse_Case_Qty_NR
            m_OldPrimary_Warehouse_YN = m_Primary_Warehouse_YN
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' Restores through the fields, not the setters, so reverting raises no
        ' NotifyPropertyChanged even for values that did change during the edit.
        If m_Editing Then
            m_Warehouse_Item_Detail_ID = m_OldWarehouse_Item_Detail_ID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Item_ID = m_OldItem_ID
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Activ_YN = m_OldActiv_YN
            m_Skid_NR = m_OldSkid_NR
            m_Warehouse_Case_Qty_NR = m_OldWarehouse_Case_Qty_NR
            m_Primary_Warehouse_YN = m_OldPrimary_Warehouse_YN
        End If
        ' Runs whether or not an edit was open: a new object that has a ParentList is removed from
        ' that list on cancel.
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
    ''' <summary>
    ''' The getter returns a new nullable holding the same value, or Nothing when the field has no
    ''' value.
    ''' </summary>
    Public Property Warehouse_Item_Detail_ID As Decimal?
        Get
            If Not m_Warehouse_Item_Detail_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_Item_Detail_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Three cases notify: value set where none was, value cleared, or both present and
            ' unequal. Nullable Equals compares decimal values, so with 12.0 stored, setting 12.00
            ' is equal, the field keeps 12.0 and nothing is raised.
            If Value.HasValue And Not m_Warehouse_Item_Detail_ID.HasValue Then
                m_Warehouse_Item_Detail_ID = Value
                NotifyPropertyChanged("Warehouse_Item_Detail_ID")
            ElseIf m_Warehouse_Item_Detail_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_Item_Detail_ID = Value
                NotifyPropertyChanged("Warehouse_Item_Detail_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_Item_Detail_ID.HasValue  Then
                If Not Value.Equals(m_Warehouse_Item_Detail_ID) Then
                    m_Warehouse_Item_Detail_ID = Value
                    NotifyPropertyChanged("Warehouse_Item_Detail_ID")
                End If
            End If
        End Set
    End Property  'pk

    Public Property Warehouse_ID As Decimal?
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue  Then
                If Not Value.Equals(m_Warehouse_ID) Then
                    m_Warehouse_ID = Value
                    NotifyPropertyChanged("Warehouse_ID")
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
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime Equals compares ticks only, so a value that differs only in Kind (for example UTC
    ''' against local with the same ticks) counts as unchanged and is not stored.
    ''' </summary>
    Public Property Mod_DT As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Same three notifying cases as the decimal setters: value added, value cleared, or
            ' both present and different.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue  Then
                If Not Value.Equals(m_Mod_DT) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and empty count as the same: setting "" over Nothing, or Nothing over "", matches no
    ''' branch, so the field keeps its old value and nothing is raised.
    ''' </summary>
    Public Property Mod_BY As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)  Then
                ' String.Equals is ordinal and case-sensitive, so changing "abc" to "ABC" stores
                ' the new value and notifies.
                If Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Public Property Creat_DT As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue  Then
                If Not Value.Equals(m_Creat_DT) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Same null-or-empty rule as Mod_BY: a branch fires only if exactly one side is empty,
            ' or both are non-empty and differ.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)  Then
                If Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' No check limits what text is stored here; any non-empty string is accepted, and "y" and "Y"
    ''' count as different values.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN)  Then
                ' Reached only when both old and new are non-empty; the equality check keeps a
                ' repeated assignment from raising a notification.
                If Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given with no range check, so zero and negative values are kept like any other.
    ''' </summary>
    Public Property Skid_NR As Decimal?
        Get
            If Not m_Skid_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Skid_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Skid_NR.HasValue Then
                m_Skid_NR = Value
                NotifyPropertyChanged("Skid_NR")
            ElseIf m_Skid_NR.HasValue And Not Value.HasValue Then
                m_Skid_NR = Value
                NotifyPropertyChanged("Skid_NR")
            ElseIf Value.HasValue AndAlso m_Skid_NR.HasValue  Then
                If Not Value.Equals(m_Skid_NR) Then
                    m_Skid_NR = Value
                    NotifyPropertyChanged("Skid_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable-decimal rules as Skid_NR; a change in scale alone, such as 6.0 to 6.00, is not
    ''' stored.
    ''' </summary>
    Public Property Warehouse_Case_Qty_NR As Decimal?
        Get
            If Not m_Warehouse_Case_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_Case_Qty_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Warehouse_Case_Qty_NR.HasValue Then
                m_Warehouse_Case_Qty_NR = Value
                NotifyPropertyChanged("Warehouse_Case_Qty_NR")
            ElseIf m_Warehouse_Case_Qty_NR.HasValue And Not Value.HasValue Then
                m_Warehouse_Case_Qty_NR = Value
                NotifyPropertyChanged("Warehouse_Case_Qty_NR")
            ElseIf Value.HasValue AndAlso m_Warehouse_Case_Qty_NR.HasValue  Then
                If Not Value.Equals(m_Warehouse_Case_Qty_NR) Then
                    m_Warehouse_Case_Qty_NR = Value
                    NotifyPropertyChanged("Warehouse_Case_Qty_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rules as Activ_YN: null and empty are treated alike and the comparison is
    ''' case-sensitive.
    ''' </summary>
    Public Property Primary_Warehouse_YN As String
        Get
            Return m_Primary_Warehouse_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Primary_Warehouse_YN) Then
                m_Primary_Warehouse_YN = Value
                NotifyPropertyChanged("Primary_Warehouse_YN")
            ElseIf Not String.IsNullOrEmpty(m_Primary_Warehouse_YN) And String.IsNullOrEmpty(Value) Then
                m_Primary_Warehouse_YN = Value
                NotifyPropertyChanged("Primary_Warehouse_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_Warehouse_YN)  Then
                If Not Value.Equals(m_Primary_Warehouse_YN) Then
                    m_Primary_Warehouse_YN = Value
                    NotifyPropertyChanged("Primary_Warehouse_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only; only AcceptChanges updates these values.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_Item_Detail_ID As Decimal?
        Get
            Return m_OrgWarehouse_Item_Detail_ID
        End Get
    End Property  'pk
    Public ReadOnly Property OriginalWarehouse_ID As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalSkid_NR As Decimal?
        Get
            Return m_OrgSkid_NR
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Case_Qty_NR As Decimal?
        Get
            Return m_OrgWarehouse_Case_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPrimary_Warehouse_YN As String
        Get
            Return m_OrgPrimary_Warehouse_YN
        End Get
    End Property
#End Region
#Region "Methods"
    ''' <summary>
    ''' Returns Warehouse_Item_Detail_ID boxed as Object; when it has no value, boxing the empty
    ''' nullable gives Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Warehouse_Item_Detail_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoWarehouseItemDetail)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Sets IsDeleted and then each value through its setter, between StartDataLoad and
    ''' EndDataLoad, so the setters' change checks apply: a DTO value equal to the current one, or
    ''' null/empty where the current one is also null/empty, leaves that field unchanged.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoWarehouseItemDetail, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Warehouse_Item_Detail_ID = dto.Warehouse_Item_Detail_ID
        Warehouse_ID = dto.Warehouse_ID
        Item_ID = dto.Item_ID
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Activ_YN = dto.Activ_YN
        Skid_NR = dto.Skid_NR
        Warehouse_Case_Qty_NR = dto.Warehouse_Case_Qty_NR
        Primary_Warehouse_YN = dto.Primary_Warehouse_YN
        EndDataLoad()
        ' With Accept True, which the one-argument overload passes, the loaded values become the
        ' Original values; child DTOs are loaded only after this step.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call from the current property values, so earlier DTOs are not
    ''' updated afterwards.
    ''' </summary>
    Public Function GetDto() As dtoWarehouseItemDetail
        m_Dto = New dtoWarehouseItemDetail
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object sets only IsInserted, and HasChanges is
        ' set only for an object that was not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Warehouse_Item_Detail_ID = Warehouse_Item_Detail_ID
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Skid_NR = Skid_NR
        m_Dto.Warehouse_Case_Qty_NR = Warehouse_Case_Qty_NR
        m_Dto.Primary_Warehouse_YN = Primary_Warehouse_YN
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Copies the values onto a new object through its setters; IsDeleted, ParentList and the
    ''' Original values are not copied, and AcceptChanges is not called on the copy.
    ''' </summary>
    Public Function GetClone() As WarehouseItemDetail
        Dim itm As New WarehouseItemDetail
        ' A fresh GUID keeps the copy distinct from the source in any DTO it produces.
        itm.DtoGUID = Guid.NewGuid
        ' The key is copied too, so the clone's PkId equals the source's PkId.
        itm.Warehouse_Item_Detail_ID = Warehouse_Item_Detail_ID
        itm.Warehouse_ID = Warehouse_ID
        itm.Item_ID = Item_ID
        itm.Mod_DT = Mod_DT
        itm.Mod_BY = Mod_BY
        itm.Creat_DT = Creat_DT
        itm.Creat_BY = Creat_BY
        itm.Activ_YN = Activ_YN
        itm.Skid_NR = Skid_NR
        itm.Warehouse_Case_Qty_NR = Warehouse_Case_Qty_NR
        itm.Primary_Warehouse_YN = Primary_Warehouse_YN

        Return itm
    End Function
#End Region
End Class
