' Holds one catalog item's fields as an editable business object, with change notification and
' round-tripping through dtoV_CatalogItem. Each field has three copies: the current value, a
' snapshot taken by BeginEdit and restored by CancelEdit, and an original baseline that
' AcceptChanges overwrites. LoadDataFromDto fills the current values through the property setters
' between the base StartDataLoad and EndDataLoad calls, then may accept them as the baseline.
' GetDto does the reverse, building a fresh dto from the current values plus insert and change
' flags. ParentList ties the item to its collection, so cancelling an edit on a new item can
' remove it from that collection.
Imports GalriVik
Imports PosCommon

Partial Public Class V_CatalogItem
    Inherits BaseBizDataObject

#Region " Variables "

    ''' <summary>
    ''' Copied from and back to the dto so the two sides can be matched. GetClone gives each clone a
    ''' new value instead of copying this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or built by GetDto. GetDto replaces it on every
    ''' call.
    ''' </summary>
    Private m_Dto As dtoV_CatalogItem

#Region " Current Values "

    ''' <summary>
    ''' Live values read and written by the public properties. CancelEdit and the parameterized
    ''' constructor assign these fields directly, so no change notification is raised on those
    ''' paths.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Ingredients_TX As String
    Private m_No_Name_Overwrite_YN As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Store_Catalog_ID As Nullable(Of Decimal)
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Serving_Size_Name_TX As String
    Private m_Serving_Size_Per_Container_TX As String

#End Region

#Region " Editing Values "

    ''' <summary>
    ''' Snapshot of the current values, filled by BeginEdit and copied back by CancelEdit. Nothing
    ''' else in this class reads them.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldIngredients_TX As String
    Private m_OldNo_Name_Overwrite_YN As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldNo_Ingredients_Overwrite_YN As String
    Private m_OldStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OldParent_Item_ID As Nullable(Of Decimal)
    Private m_OldServing_Size_Name_TX As String
    Private m_OldServing_Size_Per_Container_TX As String

#End Region

#Region " Org Values "

    ''' <summary>
    ''' Baseline values exposed by the Original* properties. Only AcceptChanges writes them, so
    ''' until the first accept they stay Nothing.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgIngredients_TX As String
    Private m_OrgNo_Name_Overwrite_YN As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgNo_Ingredients_Overwrite_YN As String
    Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)
    Private m_OrgParent_Item_ID As Nullable(Of Decimal)
    Private m_OrgServing_Size_Name_TX As String
    Private m_OrgServing_Size_Per_Container_TX As String

#End Region

#End Region

#Region " Properties "

#Region " Parent Property "

    ''' <summary>
    ''' Friend so other code in the same assembly can set it without the property. CancelEdit reads
    ''' it to take a new, cancelled item out of its list.
    ''' </summary>
    Friend m_ParentList As V_CatalogItemCollection

    ''' <summary>
    ''' A plain pass-through to m_ParentList with no notification. Assigning it does not add the
    ''' item to the collection.
    ''' </summary>
    Public Property ParentList() As V_CatalogItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_CatalogItemCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region " Current Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Every Nullable setter below follows the same pattern as this one: assign and notify only
    ''' when the value really changes. Nothing to Nothing and equal values are ignored.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The first two branches cover a value appearing or being cleared. The
            ' non-short-circuit And evaluates both operands, which has no side effects here.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every string setter below follows this pattern. Nothing and "" are treated as the same empty
    ''' state, so neither replaces the other and no notification fires. For example, with the field
    ''' at Nothing, assigning "" leaves the field at Nothing.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Fires when a non-empty value replaces an empty one. The next branch handles the
            ' reverse: an empty value clears a non-empty one, and the field then holds whichever
            ' of Nothing or "" was passed.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                MyBase.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(value) Then
                m_Ingredients_TX = value
                MyBase.NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not value.Equals(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                MyBase.NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property

    Public Property No_Name_Overwrite_YN() As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_No_Name_Overwrite_YN) Then
                m_No_Name_Overwrite_YN = value
                MyBase.NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) And String.IsNullOrEmpty(value) Then
                m_No_Name_Overwrite_YN = value
                MyBase.NotifyPropertyChanged("No_Name_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN) AndAlso Not value.Equals(m_No_Name_Overwrite_YN) Then
                m_No_Name_Overwrite_YN = value
                MyBase.NotifyPropertyChanged("No_Name_Overwrite_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Item_ID. Two dates count as equal only when their ticks match, so a
    ''' change of one tick still notifies.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property No_Ingredients_Overwrite_YN() As String
        Get
            Return m_No_Ingredients_Overwrite_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = value
                MyBase.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) And String.IsNullOrEmpty(value) Then
                m_No_Ingredients_Overwrite_YN = value
                MyBase.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_No_Ingredients_Overwrite_YN) AndAlso Not value.Equals(m_No_Ingredients_Overwrite_YN) Then
                m_No_Ingredients_Overwrite_YN = value
                MyBase.NotifyPropertyChanged("No_Ingredients_Overwrite_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rule and decimal comparison as Item_ID. Assigning Nothing over a stored value
    ''' clears it and notifies.
    ''' </summary>
    Public Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_Catalog_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_Catalog_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Store_Catalog_ID.HasValue Then
                m_Store_Catalog_ID = value
                MyBase.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID.HasValue And Not value.HasValue Then
                m_Store_Catalog_ID = value
                MyBase.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf value.HasValue AndAlso m_Store_Catalog_ID.HasValue AndAlso Not value.Equals(m_Store_Catalog_ID) Then
                m_Store_Catalog_ID = value
                MyBase.NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property

    Public Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Parent_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Parent_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Parent_Item_ID.HasValue Then
                m_Parent_Item_ID = value
                MyBase.NotifyPropertyChanged("Parent_Item_ID")
            ElseIf m_Parent_Item_ID.HasValue And Not value.HasValue Then
                m_Parent_Item_ID = value
                MyBase.NotifyPropertyChanged("Parent_Item_ID")
            ElseIf value.HasValue AndAlso m_Parent_Item_ID.HasValue AndAlso Not value.Equals(m_Parent_Item_ID) Then
                m_Parent_Item_ID = value
                MyBase.NotifyPropertyChanged("Parent_Item_ID")
            End If
        End Set
    End Property

    Public Property Serving_Size_Name_TX() As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Name_TX) Then
                m_Serving_Size_Name_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Serving_Size_Name_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Name_TX) AndAlso Not value.Equals(m_Serving_Size_Name_TX) Then
                m_Serving_Size_Name_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Name_TX")
            End If
        End Set
    End Property

    Public Property Serving_Size_Per_Container_TX() As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) Then
                m_Serving_Size_Per_Container_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) And String.IsNullOrEmpty(value) Then
                m_Serving_Size_Per_Container_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Per_Container_TX) AndAlso Not value.Equals(m_Serving_Size_Per_Container_TX) Then
                m_Serving_Size_Per_Container_TX = value
                MyBase.NotifyPropertyChanged("Serving_Size_Per_Container_TX")
            End If
        End Set
    End Property

#End Region

#Region " Original Properties "

    ''' <summary>
    ''' The Original* properties return the AcceptChanges baseline and have no setters. Callers can
    ''' compare them with the current properties to see which fields changed since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property

    Public ReadOnly Property OriginalNo_Name_Overwrite_YN() As String
        Get
            Return m_OrgNo_Name_Overwrite_YN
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

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalNo_Ingredients_Overwrite_YN() As String
        Get
            Return m_OrgNo_Ingredients_Overwrite_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property

    Public ReadOnly Property OriginalParent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgParent_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalServing_Size_Name_TX() As String
        Get
            Return m_OrgServing_Size_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalServing_Size_Per_Container_TX() As String
        Get
            Return m_OrgServing_Size_Per_Container_TX
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Goes through the Item_ID property and boxes the result, so an item without an id gives
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_ID
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Takes the snapshot only when no edit is in progress. A second BeginEdit before CancelEdit
    ''' keeps the first snapshot, so a cancel rolls back to the state at the outer BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldParent_Item_ID = m_Parent_Item_ID
            m_OldServing_Size_Name_TX = m_Serving_Size_Name_TX
            m_OldServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
        End If
        ' Set even when the snapshot was skipped, so repeated calls leave the item in editing
        ' mode.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot straight into the fields, bypassing the setters, so listeners get no
    ''' change notification for the rolled-back values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Ingredients_TX = m_OldIngredients_TX
            m_No_Name_Overwrite_YN = m_OldNo_Name_Overwrite_YN
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_No_Ingredients_Overwrite_YN = m_OldNo_Ingredients_Overwrite_YN
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            m_Parent_Item_ID = m_OldParent_Item_ID
            m_Serving_Size_Name_TX = m_OldServing_Size_Name_TX
            m_Serving_Size_Per_Container_TX = m_OldServing_Size_Per_Container_TX
        End If
        ' Runs whether or not an edit was in progress. A new object that belongs to a list is
        ' removed from it, so cancelling a freshly added row discards it.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared last, so a later BeginEdit takes a new snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Makes the current values the new baseline for the Original* properties. The base
    ''' AcceptChanges runs after the copies, and m_Editing is not changed here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgNo_Ingredients_Overwrite_YN = m_No_Ingredients_Overwrite_YN
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID
        m_OrgParent_Item_ID = m_Parent_Item_ID
        m_OrgServing_Size_Name_TX = m_Serving_Size_Name_TX
        m_OrgServing_Size_Per_Container_TX = m_Serving_Size_Per_Container_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_CatalogItem)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_CatalogItem, ByVal Accept As Boolean)
        ' The property assignments below run between StartDataLoad and EndDataLoad. A Nothing dto
        ' throws at the DtoGUID read, after StartDataLoad has run and before EndDataLoad.
        MyBase.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The dto's flags are applied only through IsDeleted. GetDto derives insert and change
        ' state from the base object instead.
        IsDeleted = dto.IsDeleted
        ' Going through the setters means a dto value equal to the current one leaves the field as
        ' is. A dto holding "" where the field is Nothing keeps Nothing.
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Ingredients_TX = dto.Ingredients_TX
        No_Name_Overwrite_YN = dto.No_Name_Overwrite_YN
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        No_Ingredients_Overwrite_YN = dto.No_Ingredients_Overwrite_YN
        Store_Catalog_ID = dto.Store_Catalog_ID
        Parent_Item_ID = dto.Parent_Item_ID
        Serving_Size_Name_TX = dto.Serving_Size_Name_TX
        Serving_Size_Per_Container_TX = dto.Serving_Size_Per_Container_TX
        MyBase.EndDataLoad()
        ' With Accept False the Original* values keep their previous contents. Code comparing
        ' current and original values then sees the loaded data as changes.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after the accept step, whichever Accept value was passed.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on each call instead of reusing the loaded one, so edits made since the
    ''' load are carried into it.
    ''' </summary>
    Public Function GetDto() As dtoV_CatalogItem
        m_Dto = New dtoV_CatalogItem()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority. An inserted item is flagged only as inserted, even when it
        ' also has changes, and HasChanges is set only for items that were not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Ingredients_TX = Ingredients_TX
        m_Dto.No_Name_Overwrite_YN = No_Name_Overwrite_YN
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN
        m_Dto.Store_Catalog_ID = Store_Catalog_ID
        m_Dto.Parent_Item_ID = Parent_Item_ID
        m_Dto.Serving_Size_Name_TX = Serving_Size_Name_TX
        m_Dto.Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX
        ' Called after m_Dto already holds the new instance and its fields are filled.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Runs the parameterless constructor and then the property setters, so the copy gets a new
    ''' DtoGUID. It does not get this item's ParentList, Original* baseline, edit snapshot or
    ''' IsDeleted.
    ''' </summary>
    Public Function GetClone() As V_CatalogItem
        Return New V_CatalogItem With {.DtoGUID = Guid.NewGuid(), .Item_ID = Item_ID, .Name_TX = Name_TX, .Ingredients_TX = Ingredients_TX, .No_Name_Overwrite_YN = No_Name_Overwrite_YN, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Creat_BY = Creat_BY, .Creat_DT = Creat_DT, .No_Ingredients_Overwrite_YN = No_Ingredients_Overwrite_YN, .Store_Catalog_ID = Store_Catalog_ID, .Parent_Item_ID = Parent_Item_ID, .Serving_Size_Name_TX = Serving_Size_Name_TX, .Serving_Size_Per_Container_TX = Serving_Size_Per_Container_TX}
    End Function

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Starts the object through the base LoadNew. GetClone and object initializers depend on this
    ''' path.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly: LoadNew is not called, no notifications are raised, DtoGUID is
    ''' not assigned and the Original* values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nIngredients_TX As String, ByVal nNo_Name_Overwrite_YN As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nNo_Ingredients_Overwrite_YN As String, ByVal nStore_Catalog_ID As Nullable(Of Decimal), ByVal nParent_Item_ID As Nullable(Of Decimal), ByVal nServing_Size_Name_TX As String, ByVal nServing_Size_Per_Container_TX As String)
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Ingredients_TX = nIngredients_TX
        m_No_Name_Overwrite_YN = nNo_Name_Overwrite_YN
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_No_Ingredients_Overwrite_YN = nNo_Ingredients_Overwrite_YN
        m_Store_Catalog_ID = nStore_Catalog_ID
        m_Parent_Item_ID = nParent_Item_ID
        m_Serving_Size_Name_TX = nServing_Size_Name_TX
        m_Serving_Size_Per_Container_TX = nServing_Size_Per_Container_TX
    End Sub

#End Region

End Class
