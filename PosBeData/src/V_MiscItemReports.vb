' Holds one row of item data (identifiers, names, style, size, color, PLU text, price and quantity
' figures) as an editable object that converts to and from a dtoV_MiscItemReports. Each value is
' kept in three copies: the current field, an Old copy that BeginEdit takes and CancelEdit puts
' back, and an Org copy that AcceptChanges takes and the Original properties return. Data comes in
' through LoadDataFromDto, which writes every value through the property setters and then, by
' default, accepts the loaded values as the originals. Data goes out through GetDto, which builds
' a fresh dto flagged as inserted or changed, or through GetClone, which copies the current values
' into a new object with a new GUID. The setters store a value and raise a change notification
' only when it really differs, and they treat Nothing and an empty string as the same blank state.
Imports GalriVik
Imports PosCommon

Public Class V_MiscItemReports
    Inherits BaseBizDataObject

#Region " Fields "

    ''' <summary>
    ''' Identity that travels with the dto. LoadDataFromDto copies it in and GetDto copies it out,
    ''' while GetClone gives the copy a freshly generated GUID, so the clone never carries this
    ''' object's identity.
    ''' </summary>
    Private m_DtoGUID As Guid

#Region "only normal fields"
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto. GetDto replaces it
    ''' with a new instance on every call and never updates the one that was loaded.
    ''' </summary>
    Private m_Dto As dtoV_MiscItemReports
    ''' <summary>
    ''' Current values, read and written by the public properties. The Old and Org groups below
    ''' mirror this list field for field. A new column therefore needs a field in all three groups
    ''' and a line in AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone, or
    ''' it will be skipped by that step.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_ItemNo As String
    Private m_Discontinued_YN As String
    Private m_Mfg_ID As Decimal?
    Private m_mfg_name_tx As String
    Private m_item_name_tx As String
    Private m_Style_TX As String
    Private m_size_unit_tx As String
    Private m_color_name_tx As String
    Private m_PLU_TX As String
    Private m_Price_Nr As Decimal?
    Private m_On_Order_Qty As Decimal?
    Private m_Category_ID As Decimal?
    Private m_category_name_tx As String
    Private m_Dept_ID As Decimal?
    Private m_dept_name_tx As String
    Private m_Sub_Category_ID As Decimal?
    Private m_sub_category_name_tx As String
    Private m_Min_Qty_NR As Decimal?
    Private m_Max_Qty_NR As Decimal?
    Private m_Qty_Nr As Decimal?
#End Region

#Region "audit fields"

#Region "only normal fields"
    ''' <summary>
    ''' Snapshot that BeginEdit takes when an edit starts and that CancelEdit copies back. Nothing
    ''' else in this class reads these fields.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldItemNo As String
    Private m_OldDiscontinued_YN As String
    Private m_OldMfg_ID As Decimal?
    Private m_Oldmfg_name_tx As String
    Private m_Olditem_name_tx As String
    Private m_OldStyle_TX As String
    Private m_Oldsize_unit_tx As String
    Private m_Oldcolor_name_tx As String
    Private m_OldPLU_TX As String
    Private m_OldPrice_Nr As Decimal?
    Private m_OldOn_Order_Qty As Decimal?
    Private m_OldCategory_ID As Decimal?
    Private m_Oldcategory_name_tx As String
    Private m_OldDept_ID As Decimal?
    Private m_Olddept_name_tx As String
    Private m_OldSub_Category_ID As Decimal?
    Private m_Oldsub_category_name_tx As String
    Private m_OldMin_Qty_NR As Decimal?
    Private m_OldMax_Qty_NR As Decimal?
    Private m_OldQty_Nr As Decimal?
#End Region
    ''' <summary>
    ''' Values as of the last AcceptChanges, returned unchanged by the Original properties. The
    ''' constructor that takes values does not set them, so on such an object they stay Nothing
    ''' until AcceptChanges runs.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgItemNo As String
    Private m_OrgDiscontinued_YN As String
    Private m_OrgMfg_ID As Decimal?
    Private m_Orgmfg_name_tx As String
    Private m_Orgitem_name_tx As String
    Private m_OrgStyle_TX As String
    Private m_Orgsize_unit_tx As String
    Private m_Orgcolor_name_tx As String
    Private m_OrgPLU_TX As String
    Private m_OrgPrice_Nr As Decimal?
    Private m_OrgOn_Order_Qty As Decimal?
    Private m_OrgCategory_ID As Decimal?
    Private m_Orgcategory_name_tx As String
    Private m_OrgDept_ID As Decimal?
    Private m_Orgdept_name_tx As String
    Private m_OrgSub_Category_ID As Decimal?
    Private m_Orgsub_category_name_tx As String
    Private m_OrgMin_Qty_NR As Decimal?
    Private m_OrgMax_Qty_NR As Decimal?
    Private m_OrgQty_Nr As Decimal?
#End Region
#End Region


#Region " Constructors "

    ''' <summary>
    ''' Calls LoadNew from the base class. The value-taking constructor below skips this call.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns each field directly, so it raises no property change notification, takes no Old or
    ''' Org copy and skips the setters' equality checks. For example, passing 0 for nQty_Nr stores 0
    ''' without comparing it to anything. LoadNew is not called, and the Original properties return
    ''' Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Decimal?, ByVal nItemNo As String, ByVal nDiscontinued_YN As String, ByVal nMfg_ID As Decimal?, ByVal nmfg_name_tx As String, ByVal nitem_name_tx As String, ByVal nStyle_TX As String, ByVal nsize_unit_tx As String, ByVal ncolor_name_tx As String, ByVal nPLU_TX As String, ByVal nPrice_Nr As Decimal?, ByVal nOn_Order_Qty As Decimal?, ByVal nCategory_ID As Decimal?, ByVal ncategory_name_tx As String, ByVal nDept_ID As Decimal?, ByVal ndept_name_tx As String, ByVal nSub_Category_ID As Decimal?, ByVal nsub_category_name_tx As String, ByVal nMin_Qty_NR As Decimal?, ByVal nMax_Qty_NR As Decimal?, ByVal nQty_Nr As Decimal?)
        m_Item_ID = nItem_ID
        m_ItemNo = nItemNo
        m_Discontinued_YN = nDiscontinued_YN
        m_Mfg_ID = nMfg_ID
        m_mfg_name_tx = nmfg_name_tx
        m_item_name_tx = nitem_name_tx
        m_Style_TX = nStyle_TX
        m_size_unit_tx = nsize_unit_tx
        m_color_name_tx = ncolor_name_tx
        m_PLU_TX = nPLU_TX
        m_Price_Nr = nPrice_Nr
        m_On_Order_Qty = nOn_Order_Qty
        m_Category_ID = nCategory_ID
        m_category_name_tx = ncategory_name_tx
        m_Dept_ID = nDept_ID
        m_dept_name_tx = ndept_name_tx
        m_Sub_Category_ID = nSub_Category_ID
        m_sub_category_name_tx = nsub_category_name_tx
        m_Min_Qty_NR = nMin_Qty_NR
        m_Max_Qty_NR = nMax_Qty_NR
        m_Qty_Nr = nQty_Nr
    End Sub

#End Region

#Region " Private Parent Collection Property "

    ' List that contains this object.  Maintained by parent when this object is
    ' added to, or removed from, the list.
    Friend m_ParentList As V_MiscItemReportsCollection
    ''' <summary>
    ''' Setting this only records the reference; it does not add the object to the collection or
    ''' remove it. CancelEdit uses the recorded list to remove an object whose m_NewObject flag is
    ''' set.
    ''' </summary>
    Public Property ParentList() As V_MiscItemReportsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_MiscItemReportsCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region "AcceptChanges"

    ''' <summary>
    ''' Makes the current values the new originals, so the Original properties report them from now
    ''' on. The copies are made before MyBase.AcceptChanges is called, so they are already in place
    ''' when the base method runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
#Region "only normal fields"
        m_OrgItem_ID = m_Item_ID
        m_OrgItemNo = m_ItemNo
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgMfg_ID = m_Mfg_ID
        m_Orgmfg_name_tx = m_mfg_name_tx
        m_Orgitem_name_tx = m_item_name_tx
        m_OrgStyle_TX = m_Style_TX
        m_Orgsize_unit_tx = m_size_unit_tx
        m_Orgcolor_name_tx = m_color_name_tx
        m_OrgPLU_TX = m_PLU_TX
        m_OrgPrice_Nr = m_Price_Nr
        m_OrgOn_Order_Qty = m_On_Order_Qty
        m_OrgCategory_ID = m_Category_ID
        m_Orgcategory_name_tx = m_category_name_tx
        m_OrgDept_ID = m_Dept_ID
        m_Orgdept_name_tx = m_dept_name_tx
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_Orgsub_category_name_tx = m_sub_category_name_tx
        m_OrgMin_Qty_NR = m_Min_Qty_NR
        m_OrgMax_Qty_NR = m_Max_Qty_NR
        m_OrgQty_Nr = m_Qty_Nr
#End Region
        MyBase.AcceptChanges()
    End Sub

#End Region

#Region " CancelChanges "

    ''' <summary>
    ''' Takes the snapshot only when no edit is in progress, so a second BeginEdit keeps the first
    ''' snapshot. For example: set Price_Nr to 5, call BeginEdit, set 7, call BeginEdit again, set
    ''' 9, then call CancelEdit. Price_Nr returns to 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
#Region "only normal fields"
            m_OldItem_ID = m_Item_ID
            m_OldItemNo = m_ItemNo
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldMfg_ID = m_Mfg_ID
            m_Oldmfg_name_tx = m_mfg_name_tx
            m_Olditem_name_tx = m_item_name_tx
            m_OldStyle_TX = m_Style_TX
            m_Oldsize_unit_tx = m_size_unit_tx
            m_Oldcolor_name_tx = m_color_name_tx
            m_OldPLU_TX = m_PLU_TX
            m_OldPrice_Nr = m_Price_Nr
            m_OldOn_Order_Qty = m_On_Order_Qty
            m_OldCategory_ID = m_Category_ID
            m_Oldcategory_name_tx = m_category_name_tx
            m_OldDept_ID = m_Dept_ID
            m_Olddept_name_tx = m_dept_name_tx
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_Oldsub_category_name_tx = m_sub_category_name_tx
            m_OldMin_Qty_NR = m_Min_Qty_NR
            m_OldMax_Qty_NR = m_Max_Qty_NR
            m_OldQty_Nr = m_Qty_Nr
#End Region
        End If
        ' Set on every call after the guarded snapshot, so later calls skip the copy until
        ' CancelEdit clears the flag below.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot by writing the fields directly, so no change notification is
    ''' raised for the restored values. If BeginEdit was not called first, the fields are left as
    ''' they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
#Region "only normal fields"
            m_Item_ID = m_OldItem_ID
            m_ItemNo = m_OldItemNo
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_Mfg_ID = m_OldMfg_ID
            m_mfg_name_tx = m_Oldmfg_name_tx
            m_item_name_tx = m_Olditem_name_tx
            m_Style_TX = m_OldStyle_TX
            m_size_unit_tx = m_Oldsize_unit_tx
            m_color_name_tx = m_Oldcolor_name_tx
            m_PLU_TX = m_OldPLU_TX
            m_Price_Nr = m_OldPrice_Nr
            m_On_Order_Qty = m_OldOn_Order_Qty
            m_Category_ID = m_OldCategory_ID
            m_category_name_tx = m_Oldcategory_name_tx
            m_Dept_ID = m_OldDept_ID
            m_dept_name_tx = m_Olddept_name_tx
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_sub_category_name_tx = m_Oldsub_category_name_tx
            m_Min_Qty_NR = m_OldMin_Qty_NR
            m_Max_Qty_NR = m_OldMax_Qty_NR
            m_Qty_Nr = m_OldQty_Nr
#End Region
        End If
        ' This removal runs whether or not an edit was in progress, for any object whose
        ' m_NewObject flag is set and that has a parent list. The And operator evaluates both
        ' sides, which cannot throw here because IsNot Nothing is a plain reference test.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot of whatever values the object
        ' then holds.
        m_Editing = False
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Unlike the value properties, this setter does no equality check and raises no change
    ''' notification.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)

            m_DtoGUID = Value
        End Set
    End Property
#Region "only normal fields"
    ''' <summary>
    ''' The getter returns Nothing for an empty value and the stored decimal otherwise. The setter
    ''' assigns and notifies in only three cases: blank to value, value to blank, or value to a
    ''' different value. Setting the same value, or Nothing over Nothing, does nothing.
    ''' Decimal.Equals compares numeric value, so setting 1.00 over a stored 1.0 counts as no
    ''' change, and the stored scale stays 1.0.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then Return Nothing
            Return CType(m_Item_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            ' The first two tests use And, which evaluates both sides. That is harmless here
            ' because HasValue never throws. The third test uses AndAlso, so CType runs only once
            ' both values are known to exist.
            If Value.HasValue = True And m_Item_ID.HasValue = False Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue = True And Value.HasValue = False Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue = True AndAlso m_Item_ID.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Item_ID, Decimal)) = False Then
                m_Item_ID = Value
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String.IsNullOrEmpty makes Nothing and "" count as the same blank state. Storing "" over
    ''' Nothing, or Nothing over "", matches no branch, so the field keeps its existing form and no
    ''' notification is raised. String.Equals is ordinal and case-sensitive, so "abc" over "ABC"
    ''' counts as a change.
    ''' </summary>
    Public Property ItemNo() As String
        Get
            Return m_ItemNo
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNo) Then
                m_ItemNo = Value
                Me.NotifyPropertyChanged("ItemNo")
            ElseIf Not String.IsNullOrEmpty(m_ItemNo) And String.IsNullOrEmpty(Value) Then
                m_ItemNo = Value
                Me.NotifyPropertyChanged("ItemNo")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNo) AndAlso Not Value.Equals(m_ItemNo) Then
                m_ItemNo = Value
                Me.NotifyPropertyChanged("ItemNo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores any text. The setter does not limit it to particular letters, and it follows the same
    ''' blank and change rules as ItemNo.
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Not Value.Equals(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                Me.NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-case rule as Item_ID. Changing from Nothing to 0 notifies, because a
    ''' blank and 0 are distinct here, while setting 0 over 0 does not.
    ''' </summary>
    Public Property Mfg_ID() As Decimal?
        Get
            If Not m_Mfg_ID.HasValue Then Return Nothing
            Return CType(m_Mfg_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Mfg_ID.HasValue = False Then
                m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue = True And Value.HasValue = False Then
                m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            ElseIf Value.HasValue = True AndAlso m_Mfg_ID.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Mfg_ID, Decimal)) = False Then
                m_Mfg_ID = Value
                Me.NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No trimming is done, so "abc " over "abc" counts as a change and the trailing space is
    ''' stored.
    ''' </summary>
    Public Property mfg_name_tx() As String
        Get
            Return m_mfg_name_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_mfg_name_tx) Then
                m_mfg_name_tx = Value
                Me.NotifyPropertyChanged("mfg_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_mfg_name_tx) And String.IsNullOrEmpty(Value) Then
                m_mfg_name_tx = Value
                Me.NotifyPropertyChanged("mfg_name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_mfg_name_tx) AndAlso Not Value.Equals(m_mfg_name_tx) Then
                m_mfg_name_tx = Value
                Me.NotifyPropertyChanged("mfg_name_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A string of spaces is not blank for IsNullOrEmpty, so a single space set over Nothing counts
    ''' as a value, is stored, and raises the notification.
    ''' </summary>
    Public Property item_name_tx() As String
        Get
            Return m_item_name_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_item_name_tx) Then
                m_item_name_tx = Value
                Me.NotifyPropertyChanged("item_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_item_name_tx) And String.IsNullOrEmpty(Value) Then
                m_item_name_tx = Value
                Me.NotifyPropertyChanged("item_name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_item_name_tx) AndAlso Not Value.Equals(m_item_name_tx) Then
                m_item_name_tx = Value
                Me.NotifyPropertyChanged("item_name_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing over "x" and "" over "x" both take the second branch. The field keeps exactly the
    ''' blank form that was assigned, so later reads can return either Nothing or "".
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
                m_Style_TX = Value
                Me.NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The comparison is case-sensitive, so "ML" over "ml" is stored and notified as a change.
    ''' </summary>
    Public Property size_unit_tx() As String
        Get
            Return m_size_unit_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_size_unit_tx) Then
                m_size_unit_tx = Value
                Me.NotifyPropertyChanged("size_unit_tx")
            ElseIf Not String.IsNullOrEmpty(m_size_unit_tx) And String.IsNullOrEmpty(Value) Then
                m_size_unit_tx = Value
                Me.NotifyPropertyChanged("size_unit_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_size_unit_tx) AndAlso Not Value.Equals(m_size_unit_tx) Then
                m_size_unit_tx = Value
                Me.NotifyPropertyChanged("size_unit_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The notification passes the property name as a string literal, so renaming a property means
    ''' changing that literal as well, or listeners will see the old name.
    ''' </summary>
    Public Property color_name_tx() As String
        Get
            Return m_color_name_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_color_name_tx) Then
                m_color_name_tx = Value
                Me.NotifyPropertyChanged("color_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_color_name_tx) And String.IsNullOrEmpty(Value) Then
                m_color_name_tx = Value
                Me.NotifyPropertyChanged("color_name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_color_name_tx) AndAlso Not Value.Equals(m_color_name_tx) Then
                m_color_name_tx = Value
                Me.NotifyPropertyChanged("color_name_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is kept as text, so leading zeros survive: "007" set over "7" counts as a change
    ''' and is stored exactly as given.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX) Then
                m_PLU_TX = Value
                Me.NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range check is made, so zero or negative prices are stored like any other value. Only a
    ''' numeric difference triggers a notification.
    ''' </summary>
    Public Property Price_Nr() As Decimal?
        Get
            If Not m_Price_Nr.HasValue Then Return Nothing
            Return CType(m_Price_Nr, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Price_Nr.HasValue = False Then
                m_Price_Nr = Value
                Me.NotifyPropertyChanged("Price_Nr")
            ElseIf m_Price_Nr.HasValue = True And Value.HasValue = False Then
                m_Price_Nr = Value
                Me.NotifyPropertyChanged("Price_Nr")
            ElseIf Value.HasValue = True AndAlso m_Price_Nr.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Price_Nr, Decimal)) = False Then
                m_Price_Nr = Value
                Me.NotifyPropertyChanged("Price_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clearing a stored 3 by setting Nothing takes the second branch, so a value being removed is
    ''' reported as a change just like a new value.
    ''' </summary>
    Public Property On_Order_Qty() As Decimal?
        Get
            If Not m_On_Order_Qty.HasValue Then Return Nothing
            Return CType(m_On_Order_Qty, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_On_Order_Qty.HasValue = False Then
                m_On_Order_Qty = Value
                Me.NotifyPropertyChanged("On_Order_Qty")
            ElseIf m_On_Order_Qty.HasValue = True And Value.HasValue = False Then
                m_On_Order_Qty = Value
                Me.NotifyPropertyChanged("On_Order_Qty")
            ElseIf Value.HasValue = True AndAlso m_On_Order_Qty.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_On_Order_Qty, Decimal)) = False Then
                m_On_Order_Qty = Value
                Me.NotifyPropertyChanged("On_Order_Qty")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Category_ID and category_name_tx are set independently. Changing one here does not look up
    ''' or change the other.
    ''' </summary>
    Public Property Category_ID() As Decimal?
        Get
            If Not m_Category_ID.HasValue Then Return Nothing
            Return CType(m_Category_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Category_ID.HasValue = False Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue = True And Value.HasValue = False Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue = True AndAlso m_Category_ID.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Category_ID, Decimal)) = False Then
                m_Category_ID = Value
                Me.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Public Property category_name_tx() As String
        Get
            Return m_category_name_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_category_name_tx) Then
                m_category_name_tx = Value
                Me.NotifyPropertyChanged("category_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_category_name_tx) And String.IsNullOrEmpty(Value) Then
                m_category_name_tx = Value
                Me.NotifyPropertyChanged("category_name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_category_name_tx) AndAlso Not Value.Equals(m_category_name_tx) Then
                m_category_name_tx = Value
                Me.NotifyPropertyChanged("category_name_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dept_ID, Category_ID and Sub_Category_ID are not linked in this class. Each setter changes
    ''' only its own field and raises only its own notification.
    ''' </summary>
    Public Property Dept_ID() As Decimal?
        Get
            If Not m_Dept_ID.HasValue Then Return Nothing
            Return CType(m_Dept_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Dept_ID.HasValue = False Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue = True And Value.HasValue = False Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue = True AndAlso m_Dept_ID.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Dept_ID, Decimal)) = False Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public Property dept_name_tx() As String
        Get
            Return m_dept_name_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_dept_name_tx) Then
                m_dept_name_tx = Value
                Me.NotifyPropertyChanged("dept_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_dept_name_tx) And String.IsNullOrEmpty(Value) Then
                m_dept_name_tx = Value
                Me.NotifyPropertyChanged("dept_name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_dept_name_tx) AndAlso Not Value.Equals(m_dept_name_tx) Then
                m_dept_name_tx = Value
                Me.NotifyPropertyChanged("dept_name_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-case rule as Item_ID. Setting 4 over a stored 4.0 is no change, because the two
    ''' decimals compare as equal.
    ''' </summary>
    Public Property Sub_Category_ID() As Decimal?
        Get
            If Not m_Sub_Category_ID.HasValue Then Return Nothing
            Return CType(m_Sub_Category_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Sub_Category_ID.HasValue = False Then
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue = True And Value.HasValue = False Then
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value.HasValue = True AndAlso m_Sub_Category_ID.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Sub_Category_ID, Decimal)) = False Then
                m_Sub_Category_ID = Value
                Me.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    Public Property sub_category_name_tx() As String
        Get
            Return m_sub_category_name_tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_sub_category_name_tx) Then
                m_sub_category_name_tx = Value
                Me.NotifyPropertyChanged("sub_category_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_sub_category_name_tx) And String.IsNullOrEmpty(Value) Then
                m_sub_category_name_tx = Value
                Me.NotifyPropertyChanged("sub_category_name_tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_sub_category_name_tx) AndAlso Not Value.Equals(m_sub_category_name_tx) Then
                m_sub_category_name_tx = Value
                Me.NotifyPropertyChanged("sub_category_name_tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Min_Qty_NR and Max_Qty_NR are stored as given, and this class does not compare them with
    ''' each other or with Qty_Nr.
    ''' </summary>
    Public Property Min_Qty_NR() As Decimal?
        Get
            If Not m_Min_Qty_NR.HasValue Then Return Nothing
            Return CType(m_Min_Qty_NR, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Min_Qty_NR.HasValue = False Then
                m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            ElseIf m_Min_Qty_NR.HasValue = True And Value.HasValue = False Then
                m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Value.HasValue = True AndAlso m_Min_Qty_NR.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Min_Qty_NR, Decimal)) = False Then
                m_Min_Qty_NR = Value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    Public Property Max_Qty_NR() As Decimal?
        Get
            If Not m_Max_Qty_NR.HasValue Then Return Nothing
            Return CType(m_Max_Qty_NR, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Max_Qty_NR.HasValue = False Then
                m_Max_Qty_NR = Value
                Me.NotifyPropertyChanged("Max_Qty_NR")
            ElseIf m_Max_Qty_NR.HasValue = True And Value.HasValue = False Then
                m_Max_Qty_NR = Value
                Me.NotifyPropertyChanged("Max_Qty_NR")
            ElseIf Value.HasValue = True AndAlso m_Max_Qty_NR.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Max_Qty_NR, Decimal)) = False Then
                m_Max_Qty_NR = Value
                Me.NotifyPropertyChanged("Max_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Qty_Nr is stored as given. This class computes nothing from it together with On_Order_Qty,
    ''' Min_Qty_NR or Max_Qty_NR.
    ''' </summary>
    Public Property Qty_Nr() As Decimal?
        Get
            If Not m_Qty_Nr.HasValue Then Return Nothing
            Return CType(m_Qty_Nr, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Qty_Nr.HasValue = False Then
                m_Qty_Nr = Value
                Me.NotifyPropertyChanged("Qty_Nr")
            ElseIf m_Qty_Nr.HasValue = True And Value.HasValue = False Then
                m_Qty_Nr = Value
                Me.NotifyPropertyChanged("Qty_Nr")
            ElseIf Value.HasValue = True AndAlso m_Qty_Nr.HasValue = True AndAlso CType(Value, Decimal).Equals(CType(m_Qty_Nr, Decimal)) = False Then
                m_Qty_Nr = Value
                Me.NotifyPropertyChanged("Qty_Nr")
            End If
        End Set
    End Property

#Region "Original Value Properties"

    ''' <summary>
    ''' Returns the value copied by the last AcceptChanges, not the BeginEdit snapshot, so BeginEdit
    ''' and CancelEdit never change what the Original properties report.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItemNo() As String
        Get
            Return m_OrgItemNo
        End Get
    End Property

    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property Originalmfg_name_tx() As String
        Get
            Return m_Orgmfg_name_tx
        End Get
    End Property

    Public ReadOnly Property Originalitem_name_tx() As String
        Get
            Return m_Orgitem_name_tx
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property Originalsize_unit_tx() As String
        Get
            Return m_Orgsize_unit_tx
        End Get
    End Property

    Public ReadOnly Property Originalcolor_name_tx() As String
        Get
            Return m_Orgcolor_name_tx
        End Get
    End Property

    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property

    Public ReadOnly Property OriginalPrice_Nr() As Decimal?
        Get
            Return m_OrgPrice_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalOn_Order_Qty() As Decimal?
        Get
            Return m_OrgOn_Order_Qty
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Decimal?
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property Originalcategory_name_tx() As String
        Get
            Return m_Orgcategory_name_tx
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Decimal?
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property Originaldept_name_tx() As String
        Get
            Return m_Orgdept_name_tx
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As Decimal?
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property Originalsub_category_name_tx() As String
        Get
            Return m_Orgsub_category_name_tx
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Qty_NR() As Decimal?
        Get
            Return m_OrgMin_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalMax_Qty_NR() As Decimal?
        Get
            Return m_OrgMax_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Nr() As Decimal?
        Get
            Return m_OrgQty_Nr
        End Get
    End Property
#End Region
#End Region
#End Region

#Region "PkId"
    ''' <summary>
    ''' Returns Nothing for every instance. No field of this class is exposed as a key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region


#Region " LoadDataFromDto "

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the originals returned by
    ''' the Original properties.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_MiscItemReports)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing. Its members are read after StartDataLoad has been called, so a
    ''' Nothing dto throws before EndDataLoad is reached.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_MiscItemReports, ByVal Accept As Boolean)

        Me.StartDataLoad()
        m_Dto = dto

        Me.DtoGUID = dto.DtoGUID

        Me.IsDeleted = dto.IsDeleted

        ' Values go through the property setters rather than the fields, so the blank and equality
        ' rules apply. A dto ItemNo of "" loaded over a stored Nothing leaves Nothing in place. A
        ' dto Price_Nr of 2.50 loaded over a stored 2.5 keeps 2.5.
        Item_ID = dto.Item_ID
        ItemNo = dto.ItemNo
        Discontinued_YN = dto.Discontinued_YN
        Mfg_ID = dto.Mfg_ID
        mfg_name_tx = dto.mfg_name_tx
        item_name_tx = dto.item_name_tx
        Style_TX = dto.Style_TX
        size_unit_tx = dto.size_unit_tx
        color_name_tx = dto.color_name_tx
        PLU_TX = dto.PLU_TX
        Price_Nr = dto.Price_Nr
        On_Order_Qty = dto.On_Order_Qty
        Category_ID = dto.Category_ID
        category_name_tx = dto.category_name_tx
        Dept_ID = dto.Dept_ID
        dept_name_tx = dto.dept_name_tx
        Sub_Category_ID = dto.Sub_Category_ID
        sub_category_name_tx = dto.sub_category_name_tx
        Min_Qty_NR = dto.Min_Qty_NR
        Max_Qty_NR = dto.Max_Qty_NR
        Qty_Nr = dto.Qty_Nr
        Me.EndDataLoad()

        ' Accepting after EndDataLoad copies the just-loaded values into the Org fields. With
        ' Accept set to False, the Original properties keep their earlier values, so they can
        ' differ from the data just loaded.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs whether or not Accept is True, and only after the scalar values have been loaded.
        Me.LoadDataInChildDtos()

    End Sub

#End Region


#Region "GetDto"

    ''' <summary>
    ''' Builds a new dto on every call from the current property values, the GUID and IsDeleted. It
    ''' overwrites m_Dto, so a dto handed out earlier is not updated afterwards.
    ''' </summary>
    Public Function GetDto() As dtoV_MiscItemReports
        m_Dto = New dtoV_MiscItemReports
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Sets at most one flag. An inserted object reports IsInserted even if it also has
        ' changes, and HasChanges is set only when the object is not inserted. When both are
        ' false, neither flag is set here.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Item_ID = Item_ID
        m_Dto.ItemNo = ItemNo
        m_Dto.Discontinued_YN = Discontinued_YN
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.mfg_name_tx = mfg_name_tx
        m_Dto.item_name_tx = item_name_tx
        m_Dto.Style_TX = Style_TX
        m_Dto.size_unit_tx = size_unit_tx
        m_Dto.color_name_tx = color_name_tx
        m_Dto.PLU_TX = PLU_TX
        m_Dto.Price_Nr = Price_Nr
        m_Dto.On_Order_Qty = On_Order_Qty
        m_Dto.Category_ID = Category_ID
        m_Dto.category_name_tx = category_name_tx
        m_Dto.Dept_ID = Dept_ID
        m_Dto.dept_name_tx = dept_name_tx
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.sub_category_name_tx = sub_category_name_tx
        m_Dto.Min_Qty_NR = Min_Qty_NR
        m_Dto.Max_Qty_NR = Max_Qty_NR
        m_Dto.Qty_Nr = Qty_Nr
        ' Child dtos are gathered after every scalar value is already on m_Dto, and the same m_Dto
        ' is then returned.
        Me.GetChildDtos()
        Return m_Dto
    End Function

#End Region


#Region "GetClone"

    ''' <summary>
    ''' Builds a separate object through the parameterless constructor and copies only the current
    ''' values, using the clone's setters. The clone does not receive this object's IsDeleted state,
    ''' parent list, Old snapshot or Org values.
    ''' </summary>
    Public Function GetClone() As V_MiscItemReports
        Dim data As New V_MiscItemReports
        ' A new GUID gives the clone its own dto identity, so a dto built from it is not matched
        ' to this object by DtoGUID.
        data.DtoGUID = Guid.NewGuid
        data.Item_ID = Item_ID
        data.ItemNo = ItemNo
        data.Discontinued_YN = Discontinued_YN
        data.Mfg_ID = Mfg_ID
        data.mfg_name_tx = mfg_name_tx
        data.item_name_tx = item_name_tx
        data.Style_TX = Style_TX
        data.size_unit_tx = size_unit_tx
        data.color_name_tx = color_name_tx
        data.PLU_TX = PLU_TX
        data.Price_Nr = Price_Nr
        data.On_Order_Qty = On_Order_Qty
        data.Category_ID = Category_ID
        data.category_name_tx = category_name_tx
        data.Dept_ID = Dept_ID
        data.dept_name_tx = dept_name_tx
        data.Sub_Category_ID = Sub_Category_ID
        data.sub_category_name_tx = sub_category_name_tx
        data.Min_Qty_NR = Min_Qty_NR
        data.Max_Qty_NR = Max_Qty_NR
        data.Qty_Nr = Qty_Nr

        Return data
    End Function
#End Region

End Class
