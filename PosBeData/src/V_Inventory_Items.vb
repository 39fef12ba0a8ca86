Imports GalriVik
Imports PosCommon

Partial Public Class V_Inventory_Items
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Each row carries three copies of its fields: the current values, the m_Old set saved when an
    ''' edit starts, and the m_Org set saved at the last AcceptChanges.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto most recently given to LoadDataFromDto or built by GetDto. Each of those two
    ''' methods replaces the reference rather than writing into the object it held before.
    ''' </summary>
    Private m_Dto As dtoV_Inventory_Items
    ''' <summary>
    ''' Current values, read and written through the public properties.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The current-value fields are written three ways. The property setters apply change checks
    ''' and call NotifyPropertyChanged. The 23-argument constructor and CancelEdit assign directly,
    ''' with no checks and no notification.
    ''' </summary>
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Size_TX As String
    Private m_Style_TX As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_Name_Tx As String
    Private m_Dept_Name_Tx As String
    ''' <summary>
    ''' Nullable, so an absent amount stays distinct from zero. The setter treats Nothing and 0 as
    ''' different values.
    ''' </summary>
    Private m_Value_Nr As Nullable(Of Decimal)
    Private m_Qty_Nr As Nullable(Of Decimal)
    Private m_SubCategory_Name_Tx As String
    Private m_Unit_Name_TX As String
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Mfg_Name_Tx As String
    ''' <summary>
    ''' ItemNo is a String and keeps exactly what is set, so "007" and "7" are different values and
    ''' swapping one for the other counts as a change.
    ''' </summary>
    Private m_ItemNo As String
    Private m_size_with_unit_tx As String
    Private m_color_name_tx As String
    ''' <summary>
    ''' No current field is computed from another. Each changes only through its own setter, the
    ''' constructor, a load or CancelEdit.
    ''' </summary>
    Private m_Sell_Price_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit. It is only meaningful while
    ''' m_Editing is True.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Each Old field pairs with the current field of the same name, and BeginEdit and CancelEdit
    ''' copy the whole set between them. A new field needs a line in both methods, or CancelEdit
    ''' leaves it at its edited value.
    ''' </summary>
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldColor_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldSize_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_Name_Tx As String
    Private m_OldDept_Name_Tx As String
    Private m_OldValue_Nr As Nullable(Of Decimal)
    Private m_OldQty_Nr As Nullable(Of Decimal)
    Private m_OldSubCategory_Name_Tx As String
    Private m_OldUnit_Name_TX As String
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldMfg_Name_Tx As String
    Private m_OldItemNo As String
    Private m_Oldsize_with_unit_tx As String
    Private m_Oldcolor_name_tx As String
    Private m_OldSell_Price_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed through the Original* properties. They stay
    ''' Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Only AcceptChanges writes these, and only the Original* properties read them. GetDto does
    ''' not copy them, so a dto built here never carries the accepted values.
    ''' </summary>
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgColor_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgSize_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory_Name_Tx As String
    Private m_OrgDept_Name_Tx As String
    Private m_OrgValue_Nr As Nullable(Of Decimal)
    Private m_OrgQty_Nr As Nullable(Of Decimal)
    Private m_OrgSubCategory_Name_Tx As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgMfg_Name_Tx As String
    Private m_OrgItemNo As String
    Private m_Orgsize_with_unit_tx As String
    Private m_Orgcolor_name_tx As String
    Private m_OrgSell_Price_Nr As Nullable(Of Decimal)

    ''' <summary>
    ''' Friend, so code in the same assembly can attach the row without going through ParentList.
    ''' CancelEdit uses it to drop a new row from its list.
    ''' </summary>
    Friend m_ParentList As V_Inventory_ItemsCollection

    ''' <summary>
    ''' LoadNew is inherited. Only this constructor calls it.
    ''' </summary>
    Sub New()
        ' The 23-argument constructor skips LoadNew, so rows built the two ways can differ in any
        ' base-class state that LoadNew sets up.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the current fields directly, so no change notifications are raised. LoadNew is not
    ''' called here. The Old and Org sets stay Nothing until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Sub New( ByVal nItem_ID As Nullable(Of Decimal) , ByVal nCategory_ID As Nullable(Of Decimal) , ByVal nColor_ID As Nullable(Of Decimal) ,
             ByVal nName_TX As String , ByVal nMfg_ID As Nullable(Of Decimal) , ByVal nRef_Unit_CD As Nullable(Of Decimal) ,
             ByVal nSize_TX As String , ByVal nStyle_TX As String , ByVal nSub_Category_ID As Nullable(Of Decimal) ,
             ByVal nDept_ID As Nullable(Of Decimal) , ByVal nCategory_Name_Tx As String , ByVal nDept_Name_Tx As String ,
             ByVal nValue_Nr As Nullable(Of Decimal) , ByVal nQty_Nr As Nullable(Of Decimal) , ByVal nSubCategory_Name_Tx As String ,
             ByVal nUnit_Name_TX As String , ByVal nWarehouse_ID As Nullable(Of Decimal) , ByVal nWarehouse_Name_TX As String ,
             ByVal nMfg_Name_Tx As String , ByVal nItemNo As String , ByVal nsize_with_unit_tx As String ,
             ByVal ncolor_name_tx As String , ByVal nSell_Price_Nr As Nullable(Of Decimal))

        ' Direct assignment keeps each argument exactly: "" stays "" and Nothing stays Nothing. A
        ' row built by GetClone can differ, because GetClone goes through the setters. DtoGUID is
        ' not assigned by this constructor.
        m_Item_ID = nItem_ID
        m_Category_ID = nCategory_ID
        m_Color_ID = nColor_ID
        m_Name_TX = nName_TX
        m_Mfg_ID = nMfg_ID
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Size_TX = nSize_TX
        m_Style_TX = nStyle_TX
        m_Sub_Category_ID = nSub_Category_ID
        m_Dept_ID = nDept_ID
        m_Category_Name_Tx = nCategory_Name_Tx
        m_Dept_Name_Tx = nDept_Name_Tx
        m_Value_Nr = nValue_Nr
        m_Qty_Nr = nQty_Nr
        m_SubCategory_Name_Tx = nSubCategory_Name_Tx
        m_Unit_Name_TX = nUnit_Name_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Mfg_Name_Tx = nMfg_Name_Tx
        m_ItemNo = nItemNo
        m_size_with_unit_tx = nsize_with_unit_tx
        m_color_name_tx = ncolor_name_tx
        m_Sell_Price_Nr = nSell_Price_Nr
    End Sub
    ''' <summary>
    ''' The setter only stores the reference and does not add this row to the collection. Within
    ''' this class, CancelEdit reads it to drop new rows.
    ''' </summary>
    Public Property ParentList() As V_Inventory_ItemsCollection
        Get
            Return m_ParentList
        End Get
        Set( ByVal Value As V_Inventory_ItemsCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new originals, so later edits are measured against this point.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Example: Qty_Nr is 5 when AcceptChanges runs, then is set to 8. OriginalQty_Nr still
        ' returns 5 until the next AcceptChanges, which makes it 8.
        Me.m_OrgItem_ID = Me.m_Item_ID
        Me.m_OrgCategory_ID = Me.m_Category_ID
        Me.m_OrgColor_ID = Me.m_Color_ID
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgMfg_ID = Me.m_Mfg_ID
        Me.m_OrgRef_Unit_CD = Me.m_Ref_Unit_CD
        Me.m_OrgSize_TX = Me.m_Size_TX
        Me.m_OrgStyle_TX = Me.m_Style_TX
        Me.m_OrgSub_Category_ID = Me.m_Sub_Category_ID
        Me.m_OrgDept_ID = Me.m_Dept_ID
        Me.m_OrgCategory_Name_Tx = Me.m_Category_Name_Tx
        Me.m_OrgDept_Name_Tx = Me.m_Dept_Name_Tx
        Me.m_OrgValue_Nr = Me.m_Value_Nr
        Me.m_OrgQty_Nr = Me.m_Qty_Nr
        Me.m_OrgSubCategory_Name_Tx = Me.m_SubCategory_Name_Tx
        Me.m_OrgUnit_Name_TX = Me.m_Unit_Name_TX
        Me.m_OrgWarehouse_ID = Me.m_Warehouse_ID
        Me.m_OrgWarehouse_Name_TX = Me.m_Warehouse_Name_TX
        Me.m_OrgMfg_Name_Tx = Me.m_Mfg_Name_Tx
        Me.m_OrgItemNo = Me.m_ItemNo
        Me.m_Orgsize_with_unit_tx = Me.m_size_with_unit_tx
        Me.m_Orgcolor_name_tx = Me.m_color_name_tx
        ' AcceptChanges does not touch m_Editing or the Old fields. A row accepted in the middle
        ' of an edit can still be cancelled back to its pre-edit values, which then no longer
        ' match the Original* values.
        Me.m_OrgSell_Price_Nr = Me.m_Sell_Price_Nr
        ' The base call comes after the Org fields are copied, so any base-level state is reset
        ' only once the originals already match the current values.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Saves the current values so CancelEdit can restore them.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' A second BeginEdit during an open edit keeps the first snapshot. Cancelling then returns
        ' to the values from before the first call, not the second.
        If Not Me.m_Editing Then
            ' Nullable decimals are structures and copy by value. Strings are immutable, and
            ' setters replace the reference instead of altering the text, so a copied reference is
            ' enough for CancelEdit to restore it.
            Me.m_OldItem_ID = Me.m_Item_ID
            Me.m_OldCategory_ID = Me.m_Category_ID
            Me.m_OldColor_ID = Me.m_Color_ID
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldMfg_ID = Me.m_Mfg_ID
            Me.m_OldRef_Unit_CD = Me.m_Ref_Unit_CD
            Me.m_OldSize_TX = Me.m_Size_TX
            Me.m_OldStyle_TX = Me.m_Style_TX
            Me.m_OldSub_Category_ID = Me.m_Sub_Category_ID
            Me.m_OldDept_ID = Me.m_Dept_ID
            Me.m_OldCategory_Name_Tx = Me.m_Category_Name_Tx
            Me.m_OldDept_Name_Tx = Me.m_Dept_Name_Tx
            Me.m_OldValue_Nr = Me.m_Value_Nr
            Me.m_OldQty_Nr = Me.m_Qty_Nr
            Me.m_OldSubCategory_Name_Tx = Me.m_SubCategory_Name_Tx
            Me.m_OldUnit_Name_TX = Me.m_Unit_Name_TX
            Me.m_OldWarehouse_ID = Me.m_Warehouse_ID
            Me.m_OldWarehouse_Name_TX = Me.m_Warehouse_Name_TX
            Me.m_OldMfg_Name_Tx = Me.m_Mfg_Name_Tx
            Me.m_OldItemNo = Me.m_ItemNo
            Me.m_Oldsize_with_unit_tx = Me.m_size_with_unit_tx
            Me.m_Oldcolor_name_tx = Me.m_color_name_tx
            Me.m_OldSell_Price_Nr = Me.m_Sell_Price_Nr
        End If
        ' This line sits outside the If, so it runs on every call. Only the snapshot is guarded.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the values saved by BeginEdit and ends the edit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without a prior BeginEdit, m_Editing is False. The Old fields may then be Nothing from
        ' construction or left over from an earlier edit, and none of them are copied back.
        If Me.m_Editing Then
            ' Writes go to the fields directly, not through the properties, so a cancel raises no
            ' property-change notifications. Bound views may need refreshing by other means.
            Me.m_Item_ID = Me.m_OldItem_ID
            ' Example: BeginEdit with Qty_Nr 5, then Qty_Nr = 7 calls
            ' NotifyPropertyChanged("Qty_Nr"). CancelEdit writes 5 back here with no call, so the
            ' Qty_Nr getter returns 5 again.
            Me.m_Category_ID = Me.m_OldCategory_ID
            Me.m_Color_ID = Me.m_OldColor_ID
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Mfg_ID = Me.m_OldMfg_ID
            Me.m_Ref_Unit_CD = Me.m_OldRef_Unit_CD
            Me.m_Size_TX = Me.m_OldSize_TX
            Me.m_Style_TX = Me.m_OldStyle_TX
            Me.m_Sub_Category_ID = Me.m_OldSub_Category_ID
            Me.m_Dept_ID = Me.m_OldDept_ID
            Me.m_Category_Name_Tx = Me.m_OldCategory_Name_Tx
            Me.m_Dept_Name_Tx = Me.m_OldDept_Name_Tx
            Me.m_Value_Nr = Me.m_OldValue_Nr
            Me.m_Qty_Nr = Me.m_OldQty_Nr
            Me.m_SubCategory_Name_Tx = Me.m_OldSubCategory_Name_Tx
            Me.m_Unit_Name_TX = Me.m_OldUnit_Name_TX
            Me.m_Warehouse_ID = Me.m_OldWarehouse_ID
            Me.m_Warehouse_Name_TX = Me.m_OldWarehouse_Name_TX
            Me.m_Mfg_Name_Tx = Me.m_OldMfg_Name_Tx
            Me.m_ItemNo = Me.m_OldItemNo
            Me.m_size_with_unit_tx = Me.m_Oldsize_with_unit_tx
            Me.m_color_name_tx = Me.m_Oldcolor_name_tx
            Me.m_Sell_Price_Nr = Me.m_OldSell_Price_Nr
        End If

        ' This check sits outside the m_Editing block. A new row that has a parent list is removed
        ' from it on every CancelEdit, even when no edit was open.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            ' Remove runs before m_Editing is cleared below. Anything reached through Remove
            ' therefore still sees m_Editing as it was before the cancel.
            Me.m_ParentList.Remove(Me)
        End If

        ' Cleared on every call, so the next BeginEdit takes a fresh snapshot. Two nested
        ' BeginEdit calls are ended by a single CancelEdit.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Plain field access with no change notification. GetDto and GetClone carry this value across.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            ' LoadDataFromDto sets this from the incoming dto, and GetDto copies it onto each dto
            ' it builds.
            Return Me.m_DtoGUID
        End Get
        Set( ByVal Value As Guid)
            ' Any Guid is accepted. Nothing here compares it with the DtoGUID of other rows.
            Me.m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored nullable as it is.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            ' .Value is read only when HasValue is True, so this getter never throws
            ' InvalidOperationException for an empty value.
            If Not Me.m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return Me.m_Item_ID.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            ' The setter stores a value and raises Item_ID only in three cases: going from null to
            ' a value, going from a value to null, or two values that differ. Setting the same
            ' value again raises nothing. Every nullable property below follows this rule.
            If Value.HasValue And Not Me.m_Item_ID.HasValue Then
                ' Example: the field holds Nothing and 10 is set. This branch stores 10 and calls
                ' NotifyPropertyChanged("Item_ID"). Setting Nothing over Nothing matches no branch
                ' at all.
                Me.m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Me.m_Item_ID.HasValue And Not Value.HasValue Then
                ' Example: the field holds 10 and Nothing is set. This branch stores the empty
                ' nullable and notifies.
                Me.m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso Not Value.Equals(Me.m_Item_ID) Then
                ' Example: the field holds 10. Setting 11 reaches this line. Setting 10 fails the
                ' Equals test and falls out with no store and no call.
                Me.m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-branch setter as Item_ID. The value is a Decimal, and the code stores fractional
    ''' values such as 2.5 without rounding.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return Me.m_Category_ID.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            ' The first two tests use the non-short-circuit And. Both sides are only HasValue
            ' reads, so the result is the same as with AndAlso.
            If Value.HasValue And Not Me.m_Category_ID.HasValue Then
                Me.m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Me.m_Category_ID.HasValue And Not Value.HasValue Then
                Me.m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso Me.m_Category_ID.HasValue AndAlso Not Value.Equals(Me.m_Category_ID) Then
                Me.m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDataFromDto and GetDto move this value alongside color_name_tx, but the setters do not
    ''' link them. Changing Color_ID leaves color_name_tx as it was.
    ''' </summary>
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return Me.m_Color_ID.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not Me.m_Color_ID.HasValue Then
                Me.m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Me.m_Color_ID.HasValue And Not Value.HasValue Then
                Me.m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value.HasValue AndAlso Me.m_Color_ID.HasValue AndAlso Not Value.Equals(Me.m_Color_ID) Then
                Me.m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter treats Nothing and "" as the same value. Every string property below follows this
    ''' rule.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            ' Returns the stored reference unchanged. A caller may get Nothing or "" for an empty
            ' name, depending on whether the value came from the constructor, a setter or
            ' CancelEdit.
            Return Me.m_Name_TX
        End Get
        Set( ByVal value As String)
            ' Setting "" over Nothing, or Nothing over "", changes nothing and raises nothing, so
            ' the stored form is kept. Setting "" over "abc" stores "" and raises Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                ' Example: the field holds Nothing and "Shirt" is set. This first branch stores it
                ' and calls NotifyPropertyChanged("Name_TX").
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' Whichever of Nothing or "" is passed is stored here as given. After this branch
                ' the field can hold "", even though "" set over Nothing is ignored.
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not value.Equals(Me.m_Name_TX) Then
                ' String.Equals is ordinal and case-sensitive. Setting "shirt" over "Shirt"
                ' reaches this line, as does any added trailing space.
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored separately from Mfg_Name_Tx. Neither setter updates or checks the other.
    ''' </summary>
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return Me.m_Mfg_ID.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            ' Nothing set over a Mfg_ID of Nothing matches no branch, so repeated loads of an
            ' empty value call nothing.
            If Value.HasValue And Not Me.m_Mfg_ID.HasValue Then
                Me.m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Me.m_Mfg_ID.HasValue And Not Value.HasValue Then
                Me.m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue AndAlso Me.m_Mfg_ID.HasValue AndAlso Not Value.Equals(Me.m_Mfg_ID) Then
                Me.m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The code does no lookup or check tying this number to Unit_Name_TX or size_with_unit_tx. Any
    ''' Decimal is stored.
    ''' </summary>
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            If Not Me.m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return Me.m_Ref_Unit_CD.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not Me.m_Ref_Unit_CD.HasValue Then
                Me.m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Me.m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
                Me.m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value.HasValue AndAlso Me.m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(Me.m_Ref_Unit_CD) Then
                Me.m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Whitespace is not empty for String.IsNullOrEmpty. A single space set over Nothing takes the
    ''' first branch and is stored and notified.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Size_TX) Then
                Me.m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Size_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Size_TX) AndAlso Not value.Equals(Me.m_Size_TX) Then
                Me.m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No trimming or length limit is applied. The text is stored exactly as passed.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Style_TX) Then
                Me.m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Style_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Style_TX) AndAlso Not value.Equals(Me.m_Style_TX) Then
                ' By the time value.Equals is called, both strings are known to be non-empty.
                ' Equals is therefore never called on Nothing and cannot throw
                ' NullReferenceException.
                Me.m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing checks this value against Category_ID. Any sub-category number is stored.
    ''' </summary>
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return Me.m_Sub_Category_ID.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not Me.m_Sub_Category_ID.HasValue Then
                Me.m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Me.m_Sub_Category_ID.HasValue And Not Value.HasValue Then
                Me.m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue AndAlso Me.m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(Me.m_Sub_Category_ID) Then
                Me.m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of Dept_Name_Tx. Setting one leaves the other unchanged, so the two can disagree
    ''' until a dto load brings both in.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return Me.m_Dept_ID.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not Me.m_Dept_ID.HasValue Then
                Me.m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Me.m_Dept_ID.HasValue And Not Value.HasValue Then
                Me.m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso Me.m_Dept_ID.HasValue AndAlso Not Value.Equals(Me.m_Dept_ID) Then
                Me.m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The name is a plain stored string and is not derived from Category_ID in this class.
    ''' </summary>
    Public Property Category_Name_Tx() As String
        Get
            Return Me.m_Category_Name_Tx
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Category_Name_Tx) Then
                Me.m_Category_Name_Tx = value
                NotifyPropertyChanged("Category_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Me.m_Category_Name_Tx) And String.IsNullOrEmpty(value) Then
                Me.m_Category_Name_Tx = value
                NotifyPropertyChanged("Category_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Category_Name_Tx) AndAlso Not value.Equals(Me.m_Category_Name_Tx) Then
                Me.m_Category_Name_Tx = value
                NotifyPropertyChanged("Category_Name_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string rule as Name_TX. For example, setting "Shoes" over "shoes" counts as a change
    ''' because the comparison is case-sensitive.
    ''' </summary>
    Public Property Dept_Name_Tx() As String
        Get
            Return Me.m_Dept_Name_Tx
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Dept_Name_Tx) Then
                Me.m_Dept_Name_Tx = value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Me.m_Dept_Name_Tx) And String.IsNullOrEmpty(value) Then
                Me.m_Dept_Name_Tx = value
                NotifyPropertyChanged("Dept_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Dept_Name_Tx) AndAlso Not value.Equals(Me.m_Dept_Name_Tx) Then
                Me.m_Dept_Name_Tx = value
                NotifyPropertyChanged("Dept_Name_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Item_ID. Setting 12.50 over a stored 12.5 keeps 12.5 and raises nothing.
    ''' </summary>
    Public Property Value_Nr() As Nullable(Of Decimal)
        Get
            ' The getter yields the same Nullable either way. Callers must test HasValue before
            ' using .Value.
            If Not Me.m_Value_Nr.HasValue Then
                Return Nothing
            Else
                Return Me.m_Value_Nr.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            ' Example: the field holds Nothing and 0 is set. This branch stores 0 and calls
            ' NotifyPropertyChanged("Value_Nr"), because an empty value and zero differ.
            If Value.HasValue And Not Me.m_Value_Nr.HasValue Then
                Me.m_Value_Nr = Value
                NotifyPropertyChanged("Value_Nr")
            ElseIf Me.m_Value_Nr.HasValue And Not Value.HasValue Then
                Me.m_Value_Nr = Value
                NotifyPropertyChanged("Value_Nr")
            ElseIf Value.HasValue AndAlso Me.m_Value_Nr.HasValue AndAlso Not Value.Equals(Me.m_Value_Nr) Then
                Me.m_Value_Nr = Value
                NotifyPropertyChanged("Value_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter applies no range check. Zero and negative quantities are stored like any other
    ''' value.
    ''' </summary>
    Public Property Qty_Nr() As Nullable(Of Decimal)
        Get
            If Not Me.m_Qty_Nr.HasValue Then
                Return Nothing
            Else
                Return Me.m_Qty_Nr.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            ' Example: Qty_Nr holds Nothing after the constructor and a load brings 3. This branch
            ' stores 3 and notifies.
            If Value.HasValue And Not Me.m_Qty_Nr.HasValue Then
                Me.m_Qty_Nr = Value
                NotifyPropertyChanged("Qty_Nr")
            ElseIf Me.m_Qty_Nr.HasValue And Not Value.HasValue Then
                Me.m_Qty_Nr = Value
                NotifyPropertyChanged("Qty_Nr")
            ElseIf Value.HasValue AndAlso Me.m_Qty_Nr.HasValue AndAlso Not Value.Equals(Me.m_Qty_Nr) Then
                Me.m_Qty_Nr = Value
                NotifyPropertyChanged("Qty_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Sub_Category_ID, with the same Nothing-versus-"" handling as
    ''' Name_TX.
    ''' </summary>
    Public Property SubCategory_Name_Tx() As String
        Get
            Return Me.m_SubCategory_Name_Tx
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_SubCategory_Name_Tx) Then
                Me.m_SubCategory_Name_Tx = value
                NotifyPropertyChanged("SubCategory_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Me.m_SubCategory_Name_Tx) And String.IsNullOrEmpty(value) Then
                Me.m_SubCategory_Name_Tx = value
                NotifyPropertyChanged("SubCategory_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_SubCategory_Name_Tx) AndAlso Not value.Equals(Me.m_SubCategory_Name_Tx) Then
                Me.m_SubCategory_Name_Tx = value
                NotifyPropertyChanged("SubCategory_Name_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not kept in step with Ref_Unit_CD. The two move together only when a dto load or GetDto
    ''' copies both.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Unit_Name_TX) Then
                Me.m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Unit_Name_TX) AndAlso Not value.Equals(Me.m_Unit_Name_TX) Then
                Me.m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable rule as Item_ID. No check links it to Warehouse_Name_TX.
    ''' </summary>
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return Me.m_Warehouse_ID.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not Me.m_Warehouse_ID.HasValue Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Me.m_Warehouse_ID.HasValue And Not Value.HasValue Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue AndAlso Me.m_Warehouse_ID.HasValue AndAlso Not Value.Equals(Me.m_Warehouse_ID) Then
                Me.m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: the field holds "" from the constructor and Nothing is set. No branch matches, so
    ''' "" is kept and nothing is called.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Warehouse_Name_TX) Then
                Me.m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Warehouse_Name_TX) AndAlso Not value.Equals(Me.m_Warehouse_Name_TX) Then
                Me.m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: the field holds "A" and "" is set. The second branch stores "" and calls
    ''' NotifyPropertyChanged("Mfg_Name_Tx").
    ''' </summary>
    Public Property Mfg_Name_Tx() As String
        Get
            Return Me.m_Mfg_Name_Tx
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mfg_Name_Tx) Then
                Me.m_Mfg_Name_Tx = value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mfg_Name_Tx) And String.IsNullOrEmpty(value) Then
                Me.m_Mfg_Name_Tx = value
                NotifyPropertyChanged("Mfg_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mfg_Name_Tx) AndAlso Not value.Equals(Me.m_Mfg_Name_Tx) Then
                Me.m_Mfg_Name_Tx = value
                NotifyPropertyChanged("Mfg_Name_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as text with no format check. Any non-empty string that differs by ordinal comparison
    ''' replaces the old value.
    ''' </summary>
    Public Property ItemNo() As String
        Get
            Return Me.m_ItemNo
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_ItemNo) Then
                Me.m_ItemNo = value
                NotifyPropertyChanged("ItemNo")
            ElseIf Not String.IsNullOrEmpty(Me.m_ItemNo) And String.IsNullOrEmpty(value) Then
                Me.m_ItemNo = value
                NotifyPropertyChanged("ItemNo")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_ItemNo) AndAlso Not value.Equals(Me.m_ItemNo) Then
                Me.m_ItemNo = value
                NotifyPropertyChanged("ItemNo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not built from Size_TX and Unit_Name_TX in this class. Changing Size_TX leaves this value
    ''' unchanged.
    ''' </summary>
    Public Property size_with_unit_tx() As String
        Get
            Return Me.m_size_with_unit_tx
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_size_with_unit_tx) Then
                Me.m_size_with_unit_tx = value
                NotifyPropertyChanged("size_with_unit_tx")
            ElseIf Not String.IsNullOrEmpty(Me.m_size_with_unit_tx) And String.IsNullOrEmpty(value) Then
                Me.m_size_with_unit_tx = value
                NotifyPropertyChanged("size_with_unit_tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_size_with_unit_tx) AndAlso Not value.Equals(Me.m_size_with_unit_tx) Then
                Me.m_size_with_unit_tx = value
                NotifyPropertyChanged("size_with_unit_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not derived from Color_ID. It holds only what was set or loaded.
    ''' </summary>
    Public Property color_name_tx() As String
        Get
            Return Me.m_color_name_tx
        End Get
        Set( ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_color_name_tx) Then
                Me.m_color_name_tx = value
                NotifyPropertyChanged("color_name_tx")
            ElseIf Not String.IsNullOrEmpty(Me.m_color_name_tx) And String.IsNullOrEmpty(value) Then
                Me.m_color_name_tx = value
                NotifyPropertyChanged("color_name_tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_color_name_tx) AndAlso Not value.Equals(Me.m_color_name_tx) Then
                Me.m_color_name_tx = value
                NotifyPropertyChanged("color_name_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Item_ID, including the scale rule for equal decimals.
    ''' </summary>
    Public Property Sell_Price_Nr() As Nullable(Of Decimal)
        Get
            ' The getter returns the stored Nullable. A price of Nothing and a price of 0 stay
            ' distinguishable.
            If Not Me.m_Sell_Price_Nr.HasValue Then
                Return Nothing
            Else
                Return Me.m_Sell_Price_Nr.Value
            End If
        End Get
        Set( ByVal Value As Nullable(Of Decimal))
            ' Nothing set over a stored Nothing matches none of the three branches and calls
            ' nothing.
            If Value.HasValue And Not Me.m_Sell_Price_Nr.HasValue Then
                Me.m_Sell_Price_Nr = Value
                NotifyPropertyChanged("Sell_Price_Nr")
            ElseIf Me.m_Sell_Price_Nr.HasValue And Not Value.HasValue Then
                Me.m_Sell_Price_Nr = Value
                NotifyPropertyChanged("Sell_Price_Nr")
            ElseIf Value.HasValue AndAlso Me.m_Sell_Price_Nr.HasValue AndAlso Not Value.Equals(Me.m_Sell_Price_Nr) Then
                Me.m_Sell_Price_Nr = Value
                NotifyPropertyChanged("Sell_Price_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the values from the last AcceptChanges. Before the first
    ''' AcceptChanges they are Nothing. BeginEdit and CancelEdit never touch them.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            ' Returns the field directly, without the HasValue test that Item_ID uses. The result
            ' is the same Nullable either way.
            Return Me.m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            ' Holds whichever form the current field had at AcceptChanges, "" or Nothing.
            ' Comparing it with Name_TX can show a difference between the two empty forms.
            Return Me.m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return Me.m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return Me.m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_Name_Tx() As String
        Get
            Return Me.m_OrgCategory_Name_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Name_Tx() As String
        Get
            Return Me.m_OrgDept_Name_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalValue_Nr() As Nullable(Of Decimal)
        Get
            ' Example: Value_Nr is 12 at AcceptChanges and then set to 15. OriginalValue_Nr
            ' returns 12 and Value_Nr returns 15 until the next AcceptChanges.
            Return Me.m_OrgValue_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Nr() As Nullable(Of Decimal)
        Get
            ' CancelEdit restores Qty_Nr from the Old set, not from here. After a cancel, Qty_Nr
            ' can still differ from OriginalQty_Nr.
            Return Me.m_OrgQty_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalSubCategory_Name_Tx() As String
        Get
            Return Me.m_OrgSubCategory_Name_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return Me.m_OrgUnit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return Me.m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Name_Tx() As String
        Get
            Return Me.m_OrgMfg_Name_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalItemNo() As String
        Get
            Return Me.m_OrgItemNo
        End Get
    End Property

    Public ReadOnly Property Originalsize_with_unit_tx() As String
        Get
            Return Me.m_Orgsize_with_unit_tx
        End Get
    End Property

    Public ReadOnly Property Originalcolor_name_tx() As String
        Get
            Return Me.m_Orgcolor_name_tx
        End Get
    End Property

    Public ReadOnly Property OriginalSell_Price_Nr() As Nullable(Of Decimal)
        Get
            ' After LoadDataFromDto(dto, False), this still returns the price from the last
            ' accepted state, not the price just loaded.
            Return Me.m_OrgSell_Price_Nr
        End Get
    End Property

    ''' <summary>
    ''' Always Nothing for this record type.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' No field of the row is used as a key here, Item_ID included.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' With Accept True, the loaded values also become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto( ByVal dto As dtoV_Inventory_Items)
        ' The overload with Accept True. After the load, every Original* property matches the
        ' loaded values.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Its members are read right after StartDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto( ByVal dto As dtoV_Inventory_Items , ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad are inherited. Every setter call below runs between them.
        StartDataLoad()
        ' A reference to the caller's dto is kept until GetDto replaces it.
        Me.m_Dto = dto
        ' DtoGUID and IsDeleted come from the dto before any field is set. The row's IsDeleted
        ' therefore follows the dto even when no field value changes.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' The values go through the property setters, so the Nothing-versus-"" and decimal-scale
        ' rules apply. Loading "" into a field that holds Nothing leaves Nothing. Loading Nothing
        ' over a stored "" leaves "". A load into an existing row only stores fields that differ
        ' under those rules.
        Me.Item_ID = dto.Item_ID
        Me.Category_ID = dto.Category_ID
        Me.Color_ID = dto.Color_ID
        Me.Name_TX = dto.Name_TX
        Me.Mfg_ID = dto.Mfg_ID
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Size_TX = dto.Size_TX
        Me.Style_TX = dto.Style_TX
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Dept_ID = dto.Dept_ID
        Me.Category_Name_Tx = dto.Category_Name_Tx
        Me.Dept_Name_Tx = dto.Dept_Name_Tx
        Me.Value_Nr = dto.Value_Nr
        Me.Qty_Nr = dto.Qty_Nr
        Me.SubCategory_Name_Tx = dto.SubCategory_Name_Tx
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Mfg_Name_Tx = dto.Mfg_Name_Tx
        Me.ItemNo = dto.ItemNo
        Me.size_with_unit_tx = dto.size_with_unit_tx
        Me.color_name_tx = dto.color_name_tx
        Me.Sell_Price_Nr = dto.Sell_Price_Nr
        ' EndDataLoad runs before AcceptChanges, so acceptance happens after the load is closed.
        EndDataLoad()

        ' This runs after EndDataLoad and before the child dtos are loaded. With Accept False, the
        ' Org values keep their previous contents, so Original* still report the older accepted
        ' values.
        If Accept Then AcceptChanges()
        ' Runs whether or not Accept is set.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and replaces m_Dto. Earlier returned dtos are not updated
    ''' afterwards.
    ''' </summary>
    Public Function GetDto() As dtoV_Inventory_Items
        ' A new dto on every call. Two calls give two separate objects, and only the second stays
        ' in m_Dto.
        Me.m_Dto = New dtoV_Inventory_Items
        ' The same DtoGUID goes onto every dto built from this row, so dtos from repeated calls
        ' share it.
        Me.m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied no matter which branch follows.
        Me.m_Dto.IsDeleted = Me.IsDeleted

        ' An inserted row gets only IsInserted. HasChanges is not set on its dto, even when the
        ' row has also been edited.
        If IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' Reached only when IsInserted is False. This method sets neither flag on the dto of a
            ' row that is neither inserted nor changed, though IsDeleted is still copied above.
            Me.m_Dto.HasChanges = True
        End If

        ' Values come from the getters, so Nothing and "" pass through exactly as stored.
        Me.m_Dto.Item_ID = Me.Item_ID
        Me.m_Dto.Category_ID = Me.Category_ID
        Me.m_Dto.Color_ID = Me.Color_ID
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.Mfg_ID = Me.Mfg_ID
        Me.m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        Me.m_Dto.Size_TX = Me.Size_TX
        Me.m_Dto.Style_TX = Me.Style_TX
        Me.m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        Me.m_Dto.Dept_ID = Me.Dept_ID
        Me.m_Dto.Category_Name_Tx = Me.Category_Name_Tx
        Me.m_Dto.Dept_Name_Tx = Me.Dept_Name_Tx
        Me.m_Dto.Value_Nr = Me.Value_Nr
        Me.m_Dto.Qty_Nr = Me.Qty_Nr
        Me.m_Dto.SubCategory_Name_Tx = Me.SubCategory_Name_Tx
        Me.m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        Me.m_Dto.Warehouse_ID = Me.Warehouse_ID
        Me.m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        Me.m_Dto.Mfg_Name_Tx = Me.Mfg_Name_Tx
        Me.m_Dto.ItemNo = Me.ItemNo
        Me.m_Dto.size_with_unit_tx = Me.size_with_unit_tx
        Me.m_Dto.color_name_tx = Me.color_name_tx
        Me.m_Dto.Sell_Price_Nr = Me.Sell_Price_Nr

        ' Runs after m_Dto is filled, so child dtos can be attached to this instance.
        GetChildDtos()

        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' Copies the current values into a new row. A fresh DtoGUID keeps the copy apart from the
    ''' source's dto. IsDeleted, ParentList, the Original* values and the edit state are not copied.
    ''' </summary>
    Public Function GetClone() As V_Inventory_Items
        ' The new row comes from the parameterless constructor, so LoadNew runs. Values go through
        ' the setters onto fields that start as Nothing, so a source field holding "" arrives as
        ' Nothing in the clone.
        Return New V_Inventory_Items With { .DtoGUID = System.Guid.NewGuid , .Item_ID = Item_ID , .Category_ID = Category_ID ,
                .Color_ID = Color_ID , .Name_TX = Name_TX , .Mfg_ID = Mfg_ID , .Ref_Unit_CD = Ref_Unit_CD , .Size_TX = Size_TX ,
                .Style_TX = Style_TX , .Sub_Category_ID = Sub_Category_ID , .Dept_ID = Dept_ID , .Category_Name_Tx = Category_Name_Tx ,
                .Dept_Name_Tx = Dept_Name_Tx , .Value_Nr = Value_Nr , .Qty_Nr = Qty_Nr , .SubCategory_Name_Tx = SubCategory_Name_Tx ,
                .Unit_Name_TX = Unit_Name_TX , .Warehouse_ID = Warehouse_ID , .Warehouse_Name_TX = Warehouse_Name_TX ,
                .Mfg_Name_Tx = Mfg_Name_Tx , .ItemNo = ItemNo , .size_with_unit_tx = size_with_unit_tx , .color_name_tx = color_name_tx ,
                .Sell_Price_Nr = Sell_Price_Nr }
    End Function

End Class
