' Holds one row of an items-by-warehouse-location report as a business object, with three copies
' of every column. The current values sit behind the public properties. An edit snapshot is taken
' by BeginEdit and restored by CancelEdit. Accepted originals are written by AcceptChanges and
' exposed through the Original* properties. Data comes in through the field-setting constructor or
' through LoadDataFromDto, which sends each value through the property setters, and goes out
' through GetDto or GetClone. The setters assign and notify only on a real change, and they treat
' Nothing and empty strings as the same.
Imports PosCommon
Imports GalriVik
Imports StoreLiveWebXChange

Partial Public Class V_ItemsByWarehouseLocationReport
    Inherits BaseBizDataObject

#Region " Member Variables "

    ''' <summary>
    ''' Identity shared between this object and its Dto; LoadDataFromDto copies it in, GetDto copies
    ''' it out, and GetClone gives the copy a fresh Guid instead.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The most recent Dto this object loaded from or built; LoadDataFromDto stores the incoming
    ''' one and each GetDto call replaces it with a newly created instance.
    ''' </summary>
    Private m_Dto As dtoV_ItemsByWarehouseLocationReport

    ''' <summary>
    ''' Current column values start here: the public properties read and write these, and the
    ''' setters compare against them to decide whether anything changed. Numeric columns are
    ''' Nullable, so an absent value stays Nothing rather than becoming zero.
    ''' </summary>
    Private m_Warehouse_ID As Nullable(Of Decimal)

    Private m_Warehouse_Name_TX As String

    Private m_Item_ID As Nullable(Of Decimal)

    Private m_Inventory As Nullable(Of Decimal)

    Private m_Warehouse_Location_ID As Nullable(Of Decimal)

    Private m_Location_Name_TX As String

    Private m_Name_TX As String

    Private m_UPC_TX As String

    Private m_Dept_ID As Nullable(Of Decimal)

    Private m_Dept As String

    Private m_Category As String

    Private m_Category_ID As Nullable(Of Decimal)

    Private m_Sub_Category As String

    Private m_Sub_Category_ID As Nullable(Of Decimal)

    Private m_Mfg_ID As Nullable(Of Decimal)

    Private m_Mfg_Name_TX As String

    Private m_Vendor_ID As Nullable(Of Decimal)

    Private m_Vendor_Name_TX As String

    ''' <summary>
    ''' Held as text, not Boolean, so it follows the string setter rules and is compared
    ''' case-sensitively.
    ''' </summary>
    Private m_Default_Vendor_YN As String

    Private m_VendorPartNo As String


    ''' <summary>
    ''' Edit snapshot: BeginEdit fills these only when no edit is under way, and CancelEdit copies
    ''' them back; no other shown member reads them.
    ''' </summary>
    Private m_OldWarehouse_ID As Nullable(Of Decimal)

    Private m_OldWarehouse_Name_TX As String

    Private m_OldItem_ID As Nullable(Of Decimal)

    Private m_OldInventory As Nullable(Of Decimal)

    Private m_OldWarehouse_Location_ID As Nullable(Of Decimal)

    Private m_OldLocation_Name_TX As String

    Private m_OldName_TX As String

    Private m_OldUPC_TX As String

    Private m_OldDept_ID As Nullable(Of Decimal)

    Private m_OldDept As String

    Private m_OldCategory As String

    Private m_OldCategory_ID As Nullable(Of Decimal)

    Private m_OldSub_Category As String

    Private m_OldSub_Category_ID As Nullable(Of Decimal)

    Private m_OldMfg_ID As Nullable(Of Decimal)

    Private m_OldMfg_Name_TX As String

    Private m_OldVendor_ID As Nullable(Of Decimal)

    Private m_OldVendor_Name_TX As String

    Private m_OldDefault_Vendor_YN As String

    Private m_OldVendorPartNo As String


    ''' <summary>
    ''' Accepted originals: only AcceptChanges writes them and only the Original* properties read
    ''' them, so they stay Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)

    Private m_OrgWarehouse_Name_TX As String

    Private m_OrgItem_ID As Nullable(Of Decimal)

    Private m_OrgInventory As Nullable(Of Decimal)

    Private m_OrgWarehouse_Location_ID As Nullable(Of Decimal)

    Private m_OrgLocation_Name_TX As String

    Private m_OrgName_TX As String

    Private m_OrgUPC_TX As String

    Private m_OrgDept_ID As Nullable(Of Decimal)

    Private m_OrgDept As String

    Private m_OrgCategory As String

    Private m_OrgCategory_ID As Nullable(Of Decimal)

    Private m_OrgSub_Category As String

    Private m_OrgSub_Category_ID As Nullable(Of Decimal)

    Private m_OrgMfg_ID As Nullable(Of Decimal)

    Private m_OrgMfg_Name_TX As String

    Private m_OrgVendor_ID As Nullable(Of Decimal)

    Private m_OrgVendor_Name_TX As String

    Private m_OrgDefault_Vendor_YN As String

    Private m_OrgVendorPartNo As String

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Parameterless construction, also used by GetClone; the base object is set up before LoadNew
    ''' runs.
    ''' </summary>
    Public Sub New()

        MyBase.New()

        ' Only this constructor calls LoadNew; the field-setting constructor below skips it.
        LoadNew()

    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of through the property setters, so no change
    ''' notifications fire and Nothing and empty strings are kept exactly as passed. The originals
    ''' and the edit snapshot stay Nothing until AcceptChanges or BeginEdit is called.
    ''' </summary>
    Public Sub New(ByVal nWarehouse_ID As Nullable(Of Decimal) _
    , ByVal nWarehouse_Name_TX As String _
    , ByVal nItem_ID As Nullable(Of Decimal) _
    , ByVal nInventory As Nullable(Of Decimal) _
    , ByVal nWarehouse_Location_ID As Nullable(Of Decimal) _
    , ByVal nLocation_Name_TX As String _
    , ByVal nName_TX As String _
    , ByVal nUPC_TX As String _
    , ByVal nDept_ID As Nullable(Of Decimal) _
    , ByVal nDept As String _
    , ByVal nCategory As String _
    , ByVal nCategory_ID As Nullable(Of Decimal) _
    , ByVal nSub_Category As String _
    , ByVal nSub_Category_ID As Nullable(Of Decimal) _
    , ByVal nMfg_ID As Nullable(Of Decimal) _
    , ByVal nMfg_Name_TX As String _
    , ByVal nVendor_ID As Nullable(Of Decimal) _
    , ByVal nVendor_Name_TX As String _
    , ByVal nDefault_Vendor_YN As String _
    , ByVal nVendorPartNo As String _
    )

        m_Warehouse_ID = nWarehouse_ID

        m_Warehouse_Name_TX = nWarehouse_Name_TX

        m_Item_ID = nItem_ID

        m_Inventory = nInventory

        m_Warehouse_Location_ID = nWarehouse_Location_ID

        m_Location_Name_TX = nLocation_Name_TX

        m_Name_TX = nName_TX

        m_UPC_TX = nUPC_TX

        m_Dept_ID = nDept_ID

        m_Dept = nDept

        m_Category = nCategory

        m_Category_ID = nCategory_ID

        m_Sub_Category = nSub_Category

        m_Sub_Category_ID = nSub_Category_ID

        m_Mfg_ID = nMfg_ID

        m_Mfg_Name_TX = nMfg_Name_TX

        m_Vendor_ID = nVendor_ID

        m_Vendor_Name_TX = nVendor_Name_TX

        m_Default_Vendor_YN = nDefault_Vendor_YN

        m_VendorPartNo = nVendorPartNo

    End Sub

#End Region

#Region " Parent detail "

    ''' <summary>
    ''' Collection that holds this row; CancelEdit uses it to drop a cancelled new row. Being
    ''' Friend, code in the same assembly can set it directly without going through the property.
    ''' </summary>
    Friend m_ParentList As V_ItemsByWarehouseLocationReportCollection

    ''' <summary>
    ''' Plain pass-through with no change check or notification; while it is Nothing, CancelEdit
    ''' skips its removal step.
    ''' </summary>
    Public Property ParentList() As V_ItemsByWarehouseLocationReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_ItemsByWarehouseLocationReportCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Makes the current values the new originals, so afterwards every Original* property matches
    ''' its current property. Example: after loading with Inventory 5 and then setting Inventory to
    ''' 3, Inventory reads 3 and OriginalInventory reads 5 until this runs again.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' update original values with current values
        With Me
            ' Each Org field is overwritten even when the current value is Nothing, so a column
            ' cleared since the last accept has its original cleared too.
            m_OrgWarehouse_ID = m_Warehouse_ID
            m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OrgItem_ID = m_Item_ID
            m_OrgInventory = m_Inventory
            m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
            m_OrgLocation_Name_TX = m_Location_Name_TX
            m_OrgName_TX = m_Name_TX
            m_OrgUPC_TX = m_UPC_TX
            m_OrgDept_ID = m_Dept_ID
            m_OrgDept = m_Dept
            m_OrgCategory = m_Category
            m_OrgCategory_ID = m_Category_ID
            m_OrgSub_Category = m_Sub_Category
            m_OrgSub_Category_ID = m_Sub_Category_ID
            m_OrgMfg_ID = m_Mfg_ID
            m_OrgMfg_Name_TX = m_Mfg_Name_TX
            m_OrgVendor_ID = m_Vendor_ID
            m_OrgVendor_Name_TX = m_Vendor_Name_TX
            m_OrgDefault_Vendor_YN = m_Default_Vendor_YN
            m_OrgVendorPartNo = m_VendorPartNo
        End With

        ' The base AcceptChanges runs only after the copy, so by the time it runs the originals
        ' already match the current values.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Snapshots the current values and marks the object as editing. A repeated call during an edit
    ''' keeps the first snapshot, so CancelEdit rolls back to the state before the first BeginEdit.
    ''' Example: Inventory 5, BeginEdit, set 4, BeginEdit, set 3, CancelEdit gives 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            ' make a copy of current values
            With Me
                ' Nothing values are copied too, so CancelEdit can return a column that was unset
                ' at the start of the edit to Nothing.
                m_OldWarehouse_ID = m_Warehouse_ID
                m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
                m_OldItem_ID = m_Item_ID
                m_OldInventory = m_Inventory
                m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
                m_OldLocation_Name_TX = m_Location_Name_TX
                m_OldName_TX = m_Name_TX
                m_OldUPC_TX = m_UPC_TX
                m_OldDept_ID = m_Dept_ID
                m_OldDept = m_Dept
                m_OldCategory = m_Category
                m_OldCategory_ID = m_Category_ID
                m_OldSub_Category = m_Sub_Category
                m_OldSub_Category_ID = m_Sub_Category_ID
                m_OldMfg_ID = m_Mfg_ID
                m_OldMfg_Name_TX = m_Mfg_Name_TX
                m_OldVendor_ID = m_Vendor_ID
                m_OldVendor_Name_TX = m_Vendor_Name_TX
                m_OldDefault_Vendor_YN = m_Default_Vendor_YN
                m_OldVendorPartNo = m_VendorPartNo
            End With
        End If

        ' Set whether or not a snapshot was just taken, so the flag stays on across nested calls
        ' until CancelEdit clears it.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Rolls the fields back to the snapshot only if an edit is under way; otherwise the current
    ''' values are left alone.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            With Me
                ' Restoring writes the fields rather than the properties, so reverted values
                ' produce no NotifyPropertyChanged call.
                m_Warehouse_ID = m_OldWarehouse_ID
                m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
                m_Item_ID = m_OldItem_ID
                m_Inventory = m_OldInventory
                m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
                m_Location_Name_TX = m_OldLocation_Name_TX
                m_Name_TX = m_OldName_TX
                m_UPC_TX = m_OldUPC_TX
                m_Dept_ID = m_OldDept_ID
                m_Dept = m_OldDept
                m_Category = m_OldCategory
                m_Category_ID = m_OldCategory_ID
                m_Sub_Category = m_OldSub_Category
                m_Sub_Category_ID = m_OldSub_Category_ID
                m_Mfg_ID = m_OldMfg_ID
                m_Mfg_Name_TX = m_OldMfg_Name_TX
                m_Vendor_ID = m_OldVendor_ID
                m_Vendor_Name_TX = m_OldVendor_Name_TX
                m_Default_Vendor_YN = m_OldDefault_Vendor_YN
                m_VendorPartNo = m_OldVendorPartNo
            End With
        End If


        ' Runs whether or not an edit was under way: a new row that has a parent list is removed
        ' from that list on any cancel, not only after BeginEdit.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot instead of keeping the old
        ' one.
        m_Editing = False

    End Sub

#Region " Public Properties "

    ' Define public properties here with Get and Set
    Public Property DtoGUID() As Guid
        Get
            ' Unlike the column properties, this has no change check and no notification;
            ' LoadDataFromDto and GetClone both assign it through here.
            Return m_DtoGUID
        End Get
        Set(ByVal nValue As Guid)
            m_DtoGUID = nValue
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing when unset and otherwise a Nullable holding the stored value. The
    ''' setter assigns and notifies in exactly three cases: Nothing to a value, a value to Nothing,
    ''' or one value to a different one. Nothing to Nothing, and a value to an equal value, assign
    ''' nothing and raise no event.
    ''' </summary>
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Warehouse_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            ' Both operands of And are evaluated, and neither can throw, because HasValue and Is
            ' Nothing work on an empty Nullable.
            If nValue.HasValue And (m_Warehouse_ID Is Nothing) Then
                m_Warehouse_ID = nValue
                Me.NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID.HasValue And (nValue Is Nothing)) Then
                m_Warehouse_ID = nValue
                Me.NotifyPropertyChanged("Warehouse_ID")
            ElseIf (nValue.HasValue AndAlso m_Warehouse_ID.HasValue) AndAlso Not nValue.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = nValue
                Me.NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setters treat Nothing and an empty string as the same blank value. They assign and
    ''' notify only when the text goes from blank to non-blank, from non-blank to blank, or to
    ''' different non-blank text.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = nValue
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(nValue)) Then
                m_Warehouse_Name_TX = nValue
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not nValue.Equals(m_Warehouse_Name_TX))) Then
                m_Warehouse_Name_TX = nValue
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-case rule as Warehouse_ID; assigning the value it already holds raises no event.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Item_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Item_ID Is Nothing) Then
                m_Item_ID = nValue
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And (nValue Is Nothing)) Then
                m_Item_ID = nValue
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf (nValue.HasValue AndAlso m_Item_ID.HasValue) AndAlso Not nValue.Equals(m_Item_ID) Then
                m_Item_ID = nValue
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The change rule traced: with Inventory 5, setting 5 does nothing, setting 7 assigns and
    ''' notifies, setting Nothing assigns and notifies, and setting Nothing again does nothing.
    ''' </summary>
    Public Property Inventory() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Inventory Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Inventory.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Inventory Is Nothing) Then
                m_Inventory = nValue
                Me.NotifyPropertyChanged("Inventory")
            ElseIf (m_Inventory.HasValue And (nValue Is Nothing)) Then
                m_Inventory = nValue
                Me.NotifyPropertyChanged("Inventory")
            ElseIf (nValue.HasValue AndAlso m_Inventory.HasValue) AndAlso Not nValue.Equals(m_Inventory) Then
                m_Inventory = nValue
                Me.NotifyPropertyChanged("Inventory")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-case rule as the other nullable IDs, and the same numeric Decimal equality.
    ''' </summary>
    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Warehouse_Location_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_Location_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Warehouse_Location_ID Is Nothing) Then
                m_Warehouse_Location_ID = nValue
                Me.NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf (m_Warehouse_Location_ID.HasValue And (nValue Is Nothing)) Then
                m_Warehouse_Location_ID = nValue
                Me.NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf (nValue.HasValue AndAlso m_Warehouse_Location_ID.HasValue) AndAlso Not nValue.Equals(m_Warehouse_Location_ID) Then
                m_Warehouse_Location_ID = nValue
                Me.NotifyPropertyChanged("Warehouse_Location_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank-aware rule as Warehouse_Name_TX. Whitespace does not count as blank, so "  "
    ''' replacing Nothing assigns and notifies.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = nValue
                Me.NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(nValue)) Then
                m_Location_Name_TX = nValue
                Me.NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not nValue.Equals(m_Location_Name_TX))) Then
                m_Location_Name_TX = nValue
                Me.NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The branches traced: Nothing to "Widget" takes the first, "Widget" to "" takes the second,
    ''' and "" to Nothing matches none and keeps "".
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = nValue
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(nValue)) Then
                m_Name_TX = nValue
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not nValue.Equals(m_Name_TX))) Then
                m_Name_TX = nValue
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held and compared as text, so leading zeros are kept and "012" counts as different from
    ''' "12".
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = nValue
                Me.NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(nValue)) Then
                m_UPC_TX = nValue
                Me.NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not nValue.Equals(m_UPC_TX))) Then
                m_UPC_TX = nValue
                Me.NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Changing this ID has no effect on Dept; each setter touches only its own field.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Dept_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Dept_ID Is Nothing) Then
                m_Dept_ID = nValue
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And (nValue Is Nothing)) Then
                m_Dept_ID = nValue
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf (nValue.HasValue AndAlso m_Dept_ID.HasValue) AndAlso Not nValue.Equals(m_Dept_ID) Then
                m_Dept_ID = nValue
                Me.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The name text is independent of Dept_ID here, so a caller that changes one must set the
    ''' other itself if they are to agree.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = nValue
                Me.NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(nValue)) Then
                m_Dept = nValue
                Me.NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Dept) AndAlso Not nValue.Equals(m_Dept))) Then
                m_Dept = nValue
                Me.NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Case-sensitive comparison, as with the other strings: "Tools" to "tools" counts as a change
    ''' and notifies.
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Category) Then
                m_Category = nValue
                Me.NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(nValue)) Then
                m_Category = nValue
                Me.NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Category) AndAlso Not nValue.Equals(m_Category))) Then
                m_Category = nValue
                Me.NotifyPropertyChanged("Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable with the three-case rule; a Category_ID of 0 is a value, not Nothing, so going from
    ''' Nothing to 0 assigns and notifies.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Category_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Category_ID Is Nothing) Then
                m_Category_ID = nValue
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID.HasValue And (nValue Is Nothing)) Then
                m_Category_ID = nValue
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf (nValue.HasValue AndAlso m_Category_ID.HasValue) AndAlso Not nValue.Equals(m_Category_ID) Then
                m_Category_ID = nValue
                Me.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the blank-aware string rule; clearing a filled sub-category with "" stores "" and
    ''' notifies.
    ''' </summary>
    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Sub_Category) Then
                m_Sub_Category = nValue
                Me.NotifyPropertyChanged("Sub_Category")
            ElseIf (Not String.IsNullOrEmpty(m_Sub_Category) And String.IsNullOrEmpty(nValue)) Then
                m_Sub_Category = nValue
                Me.NotifyPropertyChanged("Sub_Category")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Sub_Category) AndAlso Not nValue.Equals(m_Sub_Category))) Then
                m_Sub_Category = nValue
                Me.NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rule; setting 12 over 12.0 keeps 12.0 and raises no event, because Decimal
    ''' equality ignores scale.
    ''' </summary>
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Sub_Category_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Sub_Category_ID Is Nothing) Then
                m_Sub_Category_ID = nValue
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (m_Sub_Category_ID.HasValue And (nValue Is Nothing)) Then
                m_Sub_Category_ID = nValue
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (nValue.HasValue AndAlso m_Sub_Category_ID.HasValue) AndAlso Not nValue.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = nValue
                Me.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rule as the other IDs; Mfg_Name_TX is not touched when this changes.
    ''' </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Mfg_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Mfg_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Mfg_ID Is Nothing) Then
                m_Mfg_ID = nValue
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf (m_Mfg_ID.HasValue And (nValue Is Nothing)) Then
                m_Mfg_ID = nValue
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf (nValue.HasValue AndAlso m_Mfg_ID.HasValue) AndAlso Not nValue.Equals(m_Mfg_ID) Then
                m_Mfg_ID = nValue
                Me.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank-aware string rule; Nothing and "" are equivalent when deciding whether to notify.
    ''' </summary>
    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Mfg_Name_TX) Then
                m_Mfg_Name_TX = nValue
                Me.NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Mfg_Name_TX) And String.IsNullOrEmpty(nValue)) Then
                m_Mfg_Name_TX = nValue
                Me.NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Mfg_Name_TX) AndAlso Not nValue.Equals(m_Mfg_Name_TX))) Then
                m_Mfg_Name_TX = nValue
                Me.NotifyPropertyChanged("Mfg_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rule; clearing a set Vendor_ID to Nothing is the second branch and notifies.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Dim NullResult As Nullable(Of Decimal)
            If m_Vendor_ID Is Nothing Then
                Return NullResult
            Else
                Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal nValue As Nullable(Of Decimal))
            If nValue.HasValue And (m_Vendor_ID Is Nothing) Then
                m_Vendor_ID = nValue
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf (m_Vendor_ID.HasValue And (nValue Is Nothing)) Then
                m_Vendor_ID = nValue
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf (nValue.HasValue AndAlso m_Vendor_ID.HasValue) AndAlso Not nValue.Equals(m_Vendor_ID) Then
                m_Vendor_ID = nValue
                Me.NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same blank-aware string rule as the other name columns.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = nValue
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(nValue)) Then
                m_Vendor_Name_TX = nValue
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not nValue.Equals(m_Vendor_Name_TX))) Then
                m_Vendor_Name_TX = nValue
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Compared case-sensitively like the other strings, so "Y" replacing "y" counts as a change.
    ''' </summary>
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = nValue
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Default_Vendor_YN) And String.IsNullOrEmpty(nValue)) Then
                m_Default_Vendor_YN = nValue
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso Not nValue.Equals(m_Default_Vendor_YN))) Then
                m_Default_Vendor_YN = nValue
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last column property; it follows the same blank-aware, case-sensitive rule as the other
    ''' strings.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal nValue As String)
            If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = nValue
                Me.NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(nValue)) Then
                m_VendorPartNo = nValue
                Me.NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(nValue) AndAlso (Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not nValue.Equals(m_VendorPartNo))) Then
                m_VendorPartNo = nValue
                Me.NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Read-only views of the accepted originals. Each returns Nothing until AcceptChanges has run
    ''' at least once, and none changes during BeginEdit or CancelEdit.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    ''' <summary>
    ''' Comparing Inventory with this value shows whether the quantity moved since the last
    ''' AcceptChanges, for example 5 here against 3 current.
    ''' </summary>
    Public ReadOnly Property OriginalInventory() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category() As String
        Get
            Return m_OrgSub_Category
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Name_TX() As String
        Get
            Return m_OrgMfg_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return m_OrgDefault_Vendor_YN
        End Get
    End Property

    ''' <summary>
    ''' Like every Original* property, this reflects the values at the last AcceptChanges, not the
    ''' edit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property

#End Region

#Region " Public and Friend Methods "

    ''' <summary>
    ''' Gets the value of the Primary Key
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Always Nothing: no column is returned as this object's key, so every instance
            ' reports the same key value.
            Return Nothing
        End Get
    End Property

    ' <summary>
    ' Load data from a data transfer object (Dto)
    ' </summary>
    ' <remarks>Set values from the Dto to the BDO's member variables</remarks>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemsByWarehouseLocationReport)

        ' Delegates with Accept set to True, so the loaded values also become the originals.
        LoadDataFromDto(dto, True)

    End Sub

    ' <summary>
    ' Load data from a data transfer object (Dto)
    ' </summary>
    ' <remarks>Set values from the Dto to the BDO's member variables</remarks>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemsByWarehouseLocationReport, _
                                ByVal Accept As Boolean)

        ' Set instructions to start loading data
        StartDataLoad()

        ' save the Dto for later use
        m_Dto = dto

        ' set the Business data object values from the Dto
        Me.DtoGUID = dto.DtoGUID
        ' The deleted flag is taken from the Dto as well. A Nothing dto would already have failed
        ' at the GUID read just above with a NullReferenceException.
        Me.IsDeleted = dto.IsDeleted

        ' Columns are assigned through the property setters rather than the fields, so the change
        ' rules apply. A value equal to the current one is not assigned, and an empty string from
        ' the Dto does not replace a Nothing field, nor does Nothing replace an empty one.
        Me.Warehouse_ID = dto.Warehouse_ID

        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX

        Me.Item_ID = dto.Item_ID

        ' Because of numeric Decimal equality, a Dto value of 5.00 loaded over a current 5 leaves
        ' the field holding 5.
        Me.Inventory = dto.Inventory

        Me.Warehouse_Location_ID = dto.Warehouse_Location_ID

        Me.Location_Name_TX = dto.Location_Name_TX

        Me.Name_TX = dto.Name_TX

        Me.UPC_TX = dto.UPC_TX

        Me.Dept_ID = dto.Dept_ID

        Me.Dept = dto.Dept

        Me.Category = dto.Category

        Me.Category_ID = dto.Category_ID

        Me.Sub_Category = dto.Sub_Category

        Me.Sub_Category_ID = dto.Sub_Category_ID

        Me.Mfg_ID = dto.Mfg_ID

        Me.Mfg_Name_TX = dto.Mfg_Name_TX

        Me.Vendor_ID = dto.Vendor_ID

        Me.Vendor_Name_TX = dto.Vendor_Name_TX

        Me.Default_Vendor_YN = dto.Default_Vendor_YN

        Me.VendorPartNo = dto.VendorPartNo


        ' Set instructions that data loading is complete
        EndDataLoad()

        ' Accept is applied after EndDataLoad, so the originals are taken from the fully loaded
        ' values. With Accept False, the Original* properties keep what they held before the load,
        ' and comparing them with the current values shows what the load changed.
        If Accept Then AcceptChanges()

        ' Child Dtos are loaded only after this row's own values and originals are settled.
        LoadDataInChildDtos()

    End Sub

    ' <summary>
    ' Creates a Data Transfor Object (Dto) for the data in this object.
    ' </summary>
    Public Function GetDto() As dtoV_ItemsByWarehouseLocationReport

        ' create a new Dto
        m_Dto = New dtoV_ItemsByWarehouseLocationReport

        ' set the Dto values
        m_Dto.DtoGUID = DtoGUID
        ' Each GetDto call builds a new Dto and stores it as the current one; DtoGUID and
        ' IsDeleted are copied as they stand.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence over HasChanges: an inserted object that also has changes
        ' gives a Dto with only IsInserted set. Neither flag is ever set to False here, so each
        ' keeps the new Dto's starting value when its condition fails.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If


        ' Values are read through the getters, so the Dto receives the current values, not the
        ' originals or the edit snapshot; an edit still in progress is exported as it stands.
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Inventory = Me.Inventory
        m_Dto.Warehouse_Location_ID = Me.Warehouse_Location_ID
        m_Dto.Location_Name_TX = Me.Location_Name_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category = Me.Sub_Category
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Mfg_Name_TX = Me.Mfg_Name_TX
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN
        m_Dto.VendorPartNo = Me.VendorPartNo


        ' Get any Child objects that must be persisted
        GetChildDtos()

        ' GetChildDtos has already run at this point, so whatever it adds to m_Dto is part of the
        ' returned Dto.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Creates a new V_ItemsByWarehouseLocationReport that is a 
    ''' clone of this one.
    ''' </summary>
    ''' <returns>A new V_ItemsByWarehouseLocationReport</returns>
    Public Function GetClone() As V_ItemsByWarehouseLocationReport

        ' The clone gets a new DtoGUID and is built with the parameterless constructor, so LoadNew
        ' runs on it. Column values go through the property setters, so an empty string is not
        ' copied over a Nothing field. The originals, the edit snapshot, ParentList, IsDeleted and
        ' the stored Dto are not carried over, and the clone has no originals until AcceptChanges
        ' is called on it.
        Return New V_ItemsByWarehouseLocationReport() _
        With {.DtoGUID = Guid.NewGuid(), .Warehouse_ID = Me.Warehouse_ID, .Warehouse_Name_TX = Me.Warehouse_Name_TX, .Item_ID = Me.Item_ID, .Inventory = Me.Inventory, .Warehouse_Location_ID = Me.Warehouse_Location_ID, .Location_Name_TX = Me.Location_Name_TX, .Name_TX = Me.Name_TX, .UPC_TX = Me.UPC_TX, .Dept_ID = Me.Dept_ID, .Dept = Me.Dept, .Category = Me.Category, .Category_ID = Me.Category_ID, .Sub_Category = Me.Sub_Category, .Sub_Category_ID = Me.Sub_Category_ID, .Mfg_ID = Me.Mfg_ID, .Mfg_Name_TX = Me.Mfg_Name_TX, .Vendor_ID = Me.Vendor_ID, .Vendor_Name_TX = Me.Vendor_Name_TX, .Default_Vendor_YN = Me.Default_Vendor_YN, .VendorPartNo = Me.VendorPartNo}

    End Function

#End Region

End Class
