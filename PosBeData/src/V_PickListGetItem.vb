' Holds one record of ten nullable decimal values and tracks edits to it in three layers: the
' current fields, an Old snapshot for cancelling an edit, and an Org copy taken on accept. Data
' comes in from a transfer object through LoadDataFromDto, which pushes each value through the
' change-notifying setters and then, by default, accepts it. Data goes out through GetDto, which
' builds a fresh transfer object carrying an insert or change flag. BeginEdit and CancelEdit work
' as a pair to roll back the current values, and CancelEdit also drops a new row from its parent
' collection. GetClone copies the current values into a separate object with its own GUID.
Imports GalriVik
Imports PosCommon

Public Class V_PickListGetItem
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity passed to and from the transfer object. LoadDataFromDto takes it from the dto and
    ''' GetDto writes it back, so a round trip keeps it; GetClone gives the copy a fresh one
    ''' instead.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last transfer object loaded or built. LoadDataFromDto and GetDto both overwrite
    ''' it, and GetDto does so with a new instance on each call.
    ''' </summary>
    Dim m_Dto As dtoV_PickListGetItem
    ''' <summary>
    ''' Current values, read and written through the public properties and copied into the Old and
    ''' Org sets below.
    ''' </summary>
    Dim m_Item_ID As Nullable(Of Decimal)
    Dim m_category_id As Nullable(Of Decimal)
    Dim m_dept_id As Nullable(Of Decimal)
    Dim m_Location_ID As Nullable(Of Decimal)
    Dim m_Warehouse_ID As Nullable(Of Decimal)
    Dim m_store_id As Nullable(Of Decimal)
    Dim m_order_nr As Nullable(Of Decimal)
    Dim m_Source_Location_ID As Nullable(Of Decimal)
    Dim m_Source_Location_Warehouse_ID As Nullable(Of Decimal)
    Dim m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot taken at the start of an edit by BeginEdit and written back by CancelEdit.
    ''' </summary>
    Dim m_OldItem_ID As Nullable(Of Decimal)
    Dim m_Oldcategory_id As Nullable(Of Decimal)
    Dim m_Olddept_id As Nullable(Of Decimal)
    Dim m_OldLocation_ID As Nullable(Of Decimal)
    Dim m_OldWarehouse_ID As Nullable(Of Decimal)
    Dim m_Oldstore_id As Nullable(Of Decimal)
    Dim m_Oldorder_nr As Nullable(Of Decimal)
    Dim m_OldSource_Location_ID As Nullable(Of Decimal)
    Dim m_OldSource_Location_Warehouse_ID As Nullable(Of Decimal)
    Dim m_OldCost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties. They stay empty
    ''' until AcceptChanges first runs.
    ''' </summary>
    Dim m_OrgItem_ID As Nullable(Of Decimal)
    Dim m_Orgcategory_id As Nullable(Of Decimal)
    Dim m_Orgdept_id As Nullable(Of Decimal)
    Dim m_OrgLocation_ID As Nullable(Of Decimal)
    Dim m_OrgWarehouse_ID As Nullable(Of Decimal)
    Dim m_Orgstore_id As Nullable(Of Decimal)
    Dim m_Orgorder_nr As Nullable(Of Decimal)
    Dim m_OrgSource_Location_ID As Nullable(Of Decimal)
    Dim m_OrgSource_Location_Warehouse_ID As Nullable(Of Decimal)
    Dim m_OrgCost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Friend access lets code in the same assembly set this without going through the property.
    ''' CancelEdit uses it to take a cancelled new row out of its collection.
    ''' </summary>
    Friend m_ParentList As V_PickListGetItemCollection

    ''' <summary>
    ''' GetClone builds its copy with this constructor. Unlike the constructor with values, it runs
    ''' LoadNew after the base setup.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly and skips the setters, so no change notifications are raised. The
    ''' Original values stay empty until AcceptChanges is called, and LoadNew is not run.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal ncategory_id As Nullable(Of Decimal), ByVal ndept_id As Nullable(Of Decimal), ByVal nLocation_ID As Nullable(Of Decimal), ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nstore_id As Nullable(Of Decimal), ByVal norder_nr As Nullable(Of Decimal), ByVal nSource_Location_ID As Nullable(Of Decimal), ByVal nSource_Location_Warehouse_ID As Nullable(Of Decimal), ByVal nCost_NR As Nullable(Of Decimal))
        MyBase.New()
        m_Item_ID = nItem_ID
        m_category_id = ncategory_id
        m_dept_id = ndept_id
        m_Location_ID = nLocation_ID
        m_Warehouse_ID = nWarehouse_ID
        m_store_id = nstore_id
        m_order_nr = norder_nr
        m_Source_Location_ID = nSource_Location_ID
        m_Source_Location_Warehouse_ID = nSource_Location_Warehouse_ID
        m_Cost_NR = nCost_NR
    End Sub


    Public Property ParentList() As V_PickListGetItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_PickListGetItemCollection)
            m_ParentList = Value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the new baseline for the Original properties, then lets the base
    ''' class finish. For example, if Cost_NR goes from 5 to 7 and this runs, OriginalCost_NR then
    ''' reads 7.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_Orgcategory_id = m_category_id
        m_Orgdept_id = m_dept_id
        m_OrgLocation_ID = m_Location_ID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_Orgstore_id = m_store_id
        m_Orgorder_nr = m_order_nr
        m_OrgSource_Location_ID = m_Source_Location_ID
        m_OrgSource_Location_Warehouse_ID = m_Source_Location_Warehouse_ID
        m_OrgCost_NR = m_Cost_NR
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The snapshot is taken only when no edit is in progress, so nested calls keep the first
    ''' snapshot. Set Item_ID to 1, call BeginEdit, set 2, call BeginEdit again, set 3: CancelEdit
    ''' then restores 1.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_Oldcategory_id = m_category_id
            m_Olddept_id = m_dept_id
            m_OldLocation_ID = m_Location_ID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_Oldstore_id = m_store_id
            m_Oldorder_nr = m_order_nr
            m_OldSource_Location_ID = m_Source_Location_ID
            m_OldSource_Location_Warehouse_ID = m_Source_Location_Warehouse_ID
            m_OldCost_NR = m_Cost_NR
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()

        ' The snapshot goes straight into the fields and skips the setters, so the rollback raises
        ' no change notifications.
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_category_id = m_Oldcategory_id
            m_dept_id = m_Olddept_id
            m_Location_ID = m_OldLocation_ID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_store_id = m_Oldstore_id
            m_order_nr = m_Oldorder_nr
            m_Source_Location_ID = m_OldSource_Location_ID
            m_Source_Location_Warehouse_ID = m_OldSource_Location_Warehouse_ID
            m_Cost_NR = m_OldCost_NR
        End If

        ' This check does not depend on m_Editing, so a new row held in a collection is removed
        ' even when CancelEdit runs without a prior BeginEdit.
        If m_NewObject Then
            ' in case the add New is canceled after an object is added.
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared last so that the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing when the field is empty; otherwise it returns a new nullable with the same
    ''' value, which compares equal to the field.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Notifies only on a real change: empty to a value, a value to empty, or one value to
            ' a different one. Assigning empty over empty does nothing. Decimal equality ignores
            ' scale, so setting 1.00 over a stored 1.0 neither notifies nor replaces the stored
            ' 1.0.
            If Value.HasValue And m_Item_ID.HasValue = False Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Value.HasValue = False Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue And m_Item_ID.HasValue Then
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    Me.NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' This and the eight properties after it repeat the Item_ID getter and the change-only setter,
    ''' each notifying with its own property name.
    ''' </summary>
    Public Property category_id() As Nullable(Of Decimal)
        Get
            If m_category_id.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_category_id.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_category_id.HasValue = False Then
                m_category_id = Value
                Me.NotifyPropertyChanged("category_id")
            ElseIf m_category_id.HasValue And Value.HasValue = False Then
                m_category_id = Value
                Me.NotifyPropertyChanged("category_id")
            ElseIf Value.HasValue And m_category_id.HasValue Then
                If Not Value.Equals(m_category_id) Then
                    m_category_id = Value
                    Me.NotifyPropertyChanged("category_id")
                End If
            End If
        End Set
    End Property


    Public Property dept_id() As Nullable(Of Decimal)
        Get
            If m_dept_id.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_dept_id.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_dept_id.HasValue = False Then
                m_dept_id = Value
                Me.NotifyPropertyChanged("dept_id")
            ElseIf m_dept_id.HasValue And Value.HasValue = False Then
                m_dept_id = Value
                Me.NotifyPropertyChanged("dept_id")
            ElseIf Value.HasValue And m_dept_id.HasValue Then
                If Not Value.Equals(m_dept_id) Then
                    m_dept_id = Value
                    Me.NotifyPropertyChanged("dept_id")
                End If
            End If
        End Set
    End Property


    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            If m_Location_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Location_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Location_ID.HasValue = False Then
                m_Location_ID = Value
                Me.NotifyPropertyChanged("Location_ID")
            ElseIf m_Location_ID.HasValue And Value.HasValue = False Then
                m_Location_ID = Value
                Me.NotifyPropertyChanged("Location_ID")
            ElseIf Value.HasValue And m_Location_ID.HasValue Then
                If Not Value.Equals(m_Location_ID) Then
                    m_Location_ID = Value
                    Me.NotifyPropertyChanged("Location_ID")
                End If
            End If
        End Set
    End Property


    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Warehouse_ID.HasValue = False Then
                m_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Value.HasValue = False Then
                m_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue And m_Warehouse_ID.HasValue Then
                If Not Value.Equals(m_Warehouse_ID) Then
                    m_Warehouse_ID = Value
                    Me.NotifyPropertyChanged("Warehouse_ID")
                End If
            End If
        End Set
    End Property


    Public Property store_id() As Nullable(Of Decimal)
        Get
            If m_store_id.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_store_id.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_store_id.HasValue = False Then
                m_store_id = Value
                Me.NotifyPropertyChanged("store_id")
            ElseIf m_store_id.HasValue And Value.HasValue = False Then
                m_store_id = Value
                Me.NotifyPropertyChanged("store_id")
            ElseIf Value.HasValue And m_store_id.HasValue Then
                If Not Value.Equals(m_store_id) Then
                    m_store_id = Value
                    Me.NotifyPropertyChanged("store_id")
                End If
            End If
        End Set
    End Property


    Public Property order_nr() As Nullable(Of Decimal)
        Get
            If m_order_nr.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_order_nr.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_order_nr.HasValue = False Then
                m_order_nr = Value
                Me.NotifyPropertyChanged("order_nr")
            ElseIf m_order_nr.HasValue And Value.HasValue = False Then
                m_order_nr = Value
                Me.NotifyPropertyChanged("order_nr")
            ElseIf Value.HasValue And m_order_nr.HasValue Then
                If Not Value.Equals(m_order_nr) Then
                    m_order_nr = Value
                    Me.NotifyPropertyChanged("order_nr")
                End If
            End If
        End Set
    End Property


    Public Property Source_Location_ID() As Nullable(Of Decimal)
        Get
            If m_Source_Location_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Source_Location_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Source_Location_ID.HasValue = False Then
                m_Source_Location_ID = Value
                Me.NotifyPropertyChanged("Source_Location_ID")
            ElseIf m_Source_Location_ID.HasValue And Value.HasValue = False Then
                m_Source_Location_ID = Value
                Me.NotifyPropertyChanged("Source_Location_ID")
            ElseIf Value.HasValue And m_Source_Location_ID.HasValue Then
                If Not Value.Equals(m_Source_Location_ID) Then
                    m_Source_Location_ID = Value
                    Me.NotifyPropertyChanged("Source_Location_ID")
                End If
            End If
        End Set
    End Property


    Public Property Source_Location_Warehouse_ID() As Nullable(Of Decimal)
        Get
            If m_Source_Location_Warehouse_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Source_Location_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Source_Location_Warehouse_ID.HasValue = False Then
                m_Source_Location_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Source_Location_Warehouse_ID")
            ElseIf m_Source_Location_Warehouse_ID.HasValue And Value.HasValue = False Then
                m_Source_Location_Warehouse_ID = Value
                Me.NotifyPropertyChanged("Source_Location_Warehouse_ID")
            ElseIf Value.HasValue And m_Source_Location_Warehouse_ID.HasValue Then
                If Not Value.Equals(m_Source_Location_Warehouse_ID) Then
                    m_Source_Location_Warehouse_ID = Value
                    Me.NotifyPropertyChanged("Source_Location_Warehouse_ID")
                End If
            End If
        End Set
    End Property


    Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            If m_Cost_NR.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Cost_NR.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Cost_NR.HasValue = False Then
                m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR.HasValue And Value.HasValue = False Then
                m_Cost_NR = Value
                Me.NotifyPropertyChanged("Cost_NR")
            ElseIf Value.HasValue And m_Cost_NR.HasValue Then
                If Not Value.Equals(m_Cost_NR) Then
                    m_Cost_NR = Value
                    Me.NotifyPropertyChanged("Cost_NR")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns the value saved by the last AcceptChanges, not the current one. These properties
    ''' have no setters, so only AcceptChanges moves them.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property Originalcategory_id() As Nullable(Of Decimal)
        Get
            Return m_Orgcategory_id
        End Get
    End Property

    Public ReadOnly Property Originaldept_id() As Nullable(Of Decimal)
        Get
            Return m_Orgdept_id
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property Originalstore_id() As Nullable(Of Decimal)
        Get
            Return m_Orgstore_id
        End Get
    End Property

    Public ReadOnly Property Originalorder_nr() As Nullable(Of Decimal)
        Get
            Return m_Orgorder_nr
        End Get
    End Property

    Public ReadOnly Property OriginalSource_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSource_Location_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSource_Location_Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSource_Location_Warehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property


    ''' <summary>
    ''' The key is Item_ID alone. Boxing an empty nullable gives Nothing, so a row without an
    ''' Item_ID reports Nothing as its key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_ID

        End Get
    End Property


    ''' <summary>
    ''' Loads the values and accepts them as the new Original baseline in one step.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_PickListGetItem)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because the first member access on it would throw after
    ''' StartDataLoad has already run.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_PickListGetItem, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is copied before the values, so the deletion state comes from the dto and not
        ' from the object's own history.
        Me.IsDeleted = dto.IsDeleted
        ' The values go through the property setters, so each one that differs from the current
        ' field raises its change notification. A load that repeats the current values raises
        ' none.
        Me.Item_ID = dto.Item_ID
        Me.category_id = dto.category_id
        Me.dept_id = dto.dept_id
        Me.Location_ID = dto.Location_ID
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.store_id = dto.store_id
        Me.order_nr = dto.order_nr
        Me.Source_Location_ID = dto.Source_Location_ID
        Me.Source_Location_Warehouse_ID = dto.Source_Location_Warehouse_ID
        Me.Cost_NR = dto.Cost_NR

        Me.EndDataLoad()
        ' With Accept set to False, the Original values keep whatever the last AcceptChanges
        ' stored, so the loaded data can still be compared against that baseline.
        If Accept Then
            Me.AcceptChanges()
        End If
        'Load Child object
        Me.LoadDataInChildDtos()

    End Sub
    ''' <summary>
    ''' Builds a new transfer object on every call rather than reusing the loaded one, and replaces
    ''' m_Dto with it.
    ''' </summary>
    Public Function GetDto() As dtoV_PickListGetItem
        m_Dto = New dtoV_PickListGetItem()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority: an inserted row that was also edited is sent with IsInserted
        ' set and HasChanges not set here.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Item_ID = Item_ID
        m_Dto.category_id = category_id
        m_Dto.dept_id = dept_id
        m_Dto.Location_ID = Location_ID
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.store_id = store_id
        m_Dto.order_nr = order_nr
        m_Dto.Source_Location_ID = Source_Location_ID
        m_Dto.Source_Location_Warehouse_ID = Source_Location_Warehouse_ID
        m_Dto.Cost_NR = Cost_NR

        ' Runs only after all ten values and the flags have been copied into the new transfer
        ' object.
        Me.GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies only the ten current values. IsDeleted, the parent list and the Original values are
    ''' not carried over. The copy gets a fresh GUID, so its transfer object is not taken for the
    ''' source row's.
    ''' </summary>
    Public Function GetClone() As V_PickListGetItem
        Dim obj As New V_PickListGetItem()
        obj.DtoGUID = System.Guid.NewGuid()
        ' The values go through the clone's setters, starting from the state LoadNew left, so each
        ' non-empty value raises a change notification on the clone.
        obj.Item_ID = Item_ID
        obj.category_id = category_id
        obj.dept_id = dept_id
        obj.Location_ID = Location_ID
        obj.Warehouse_ID = Warehouse_ID
        obj.store_id = store_id
        obj.order_nr = order_nr
        obj.Source_Location_ID = Source_Location_ID
        obj.Source_Location_Warehouse_ID = Source_Location_Warehouse_ID
        obj.Cost_NR = Cost_NR

        Return obj

    End Function


End Class
