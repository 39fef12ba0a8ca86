' Keeps one item-lookup record as fifteen fields, each in three copies: the live value, an Old
' snapshot for rolling back an edit, and an Org baseline for the last accepted state. Data comes
' in through LoadDataFromDto, which pushes a dto's values through the property setters between
' StartDataLoad and EndDataLoad and then usually calls AcceptChanges to set the baseline. Data
' goes out through GetDto, which builds a fresh dto from the live values plus insert and change
' flags. BeginEdit and CancelEdit form an edit-and-rollback pair, and CancelEdit also takes a new
' item back out of its parent collection. Every setter stores a value and raises
' NotifyPropertyChanged only when the value really changes, by the rules described on ItemNum.
Option Compare Binary
Option Explicit On
Option Strict On

Imports PosCommon

''' <summary>
''' The flags and helpers used below without a declaration here (m_Editing, m_NewObject, IsDeleted,
''' IsInserted, HasChanges, NotifyPropertyChanged, StartDataLoad, EndDataLoad, LoadNew,
''' LoadDataInChildDtos, GetChildDtos) come from the inherited base class.
''' </summary>
Public Class ItemLookup
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Ties this object to a dto. LoadDataFromDto copies it in and GetDto copies it back out, so a
    ''' round trip keeps the same Guid, while GetClone gives each copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last loaded or last built. GetDto replaces it on every call rather than
    ''' updating the old one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoItemLookup
    ''' <summary>
    ''' Live values, which are read and written through the public properties.
    ''' </summary>
    Private m_ItemNum As String
    Private m_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_SizeUnit As String
    Private m_Color As String
    Private m_Ref_Item_CD As String
    Private m_Activ_YN As String
    Private m_LookupSource As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Dept_Name_TX As String
    Private m_Current_Inventory_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Rollback snapshot. BeginEdit fills it and CancelEdit copies it back into the live fields,
    ''' and it is read nowhere else.
    ''' </summary>
    Private m_OldItemNum As String
    Private m_OldName_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldStyle_TX As String
    Private m_OldSizeUnit As String
    Private m_OldColor As String
    Private m_OldRef_Item_CD As String
    Private m_OldActiv_YN As String
    Private m_OldLookupSource As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldDept_Name_TX As String
    Private m_OldCurrent_Inventory_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted baseline. Only AcceptChanges writes it, and it is exposed read-only through the
    ''' Original* properties.
    ''' </summary>
    Private m_OrgItemNum As String
    Private m_OrgName_TX As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgStyle_TX As String
    Private m_OrgSizeUnit As String
    Private m_OrgColor As String
    Private m_OrgRef_Item_CD As String
    Private m_OrgActiv_YN As String
    Private m_OrgLookupSource As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory_Name_TX As String
    Private m_OrgDept_Name_TX As String
    Private m_OrgCurrent_Inventory_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the owning collection can set it directly. CancelEdit uses it to remove an item
    ''' that was never committed.
    ''' </summary>
    Friend m_ParentList As ItemLookupCollection
    ''' <summary>
    ''' Runs the base constructor and then LoadNew. The field-by-field constructor below does not
    ''' call LoadNew.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes straight to the backing fields and skips the setters, so no change notification fires
    ''' and null versus empty strings are stored as given. The Old and Org copies stay Nothing until
    ''' BeginEdit or AcceptChanges runs. VB calls the parameterless base constructor implicitly
    ''' here.
    ''' </summary>
    Public Sub New(ByVal nItemNum As String, _
                    ByVal nName_TX As String, _
                    ByVal nItem_ID As Nullable(Of Decimal), _
                    ByVal nVendor_ID As Nullable(Of Decimal), _
                    ByVal nStyle_TX As String, _
                    ByVal nSizeUnit As String, _
                    ByVal nColor As String, _
                    ByVal nRef_Item_CD As String, _
                    ByVal nActiv_YN As String, _
                    ByVal nLookupSource As String, _
                    ByVal nCategory_ID As Nullable(Of Decimal), _
                    ByVal nDept_ID As Nullable(Of Decimal), _
                    ByVal nCategory_Name_TX As String, _
                    ByVal nDept_Name_TX As String, _
                    ByVal nCurrent_Inventory_NR As Nullable(Of Decimal))
        m_ItemNum = nItemNum
        m_Name_TX = nName_TX
        m_Item_ID = nItem_ID
        m_Vendor_ID = nVendor_ID
        m_Style_TX = nStyle_TX
        m_SizeUnit = nSizeUnit
        m_Color = nColor
        m_Ref_Item_CD = nRef_Item_CD
        m_Activ_YN = nActiv_YN
        m_LookupSource = nLookupSource
        m_Category_ID = nCategory_ID
        m_Dept_ID = nDept_ID
        m_Category_Name_TX = nCategory_Name_TX
        m_Dept_Name_TX = nDept_Name_TX
        m_Current_Inventory_NR = nCurrent_Inventory_NR
    End Sub
    ''' <summary>
    ''' Wraps the same Friend field, so setting it here or through m_ParentList has the same effect.
    ''' </summary>
    Public Property ParentList() As ItemLookupCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As ItemLookupCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Copies every live value into the baseline, so the Original* properties afterwards report
    ''' what was just accepted. The base version is called last, after the baseline is in place.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItemNum = m_ItemNum
        m_OrgName_TX = m_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgStyle_TX = m_Style_TX
        m_OrgSizeUnit = m_SizeUnit
        m_OrgColor = m_Color
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLookupSource = m_LookupSource
        m_OrgCategory_ID = m_Category_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCurrent_Inventory_NR = m_Current_Inventory_NR
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Takes the snapshot only when no edit is already open, so repeated calls keep the first one.
    ''' For example, with Color "Red": BeginEdit, set "Blue", BeginEdit again, CancelEdit restores
    ''' "Red", not "Blue".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItemNum = m_ItemNum
            m_OldName_TX = m_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldStyle_TX = m_Style_TX
            m_OldSizeUnit = m_SizeUnit
            m_OldColor = m_Color
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldActiv_YN = m_Activ_YN
            m_OldLookupSource = m_LookupSource
            m_OldCategory_ID = m_Category_ID
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldCurrent_Inventory_NR = m_Current_Inventory_NR
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the snapshot only if an edit is open. The removal from the parent list below does
    ''' not depend on that.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_ItemNum = m_OldItemNum
            m_Name_TX = m_OldName_TX
            m_Item_ID = m_OldItem_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Style_TX = m_OldStyle_TX
            m_SizeUnit = m_OldSizeUnit
            m_Color = m_OldColor
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Activ_YN = m_OldActiv_YN
            m_LookupSource = m_OldLookupSource
            m_Category_ID = m_OldCategory_ID
            m_Dept_ID = m_OldDept_ID
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Current_Inventory_NR = m_OldCurrent_Inventory_NR
        End If
        ' Removes a new item from its parent list whenever one is set, even with no edit open.
        ' Both operands of And are always evaluated.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' A plain field wrapper that raises no change notification, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            ' Three branches store the value: empty to non-empty, non-empty to empty, and two
            ' different non-empty strings. Nothing and "" count as the same, so setting "" over
            ' Nothing (or the reverse) stores nothing and raises no notification. Equals is
            ' ordinal, so "abc" to "ABC" does notify. Setting the same value again does nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso Not Value.Equals(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the field either way, so an empty Nullable comes back as Nothing.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then Return Nothing
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' For Nullable, Is Nothing is true when the value is missing. The branches mirror the
            ' string rule: gaining a value, losing one, or changing one.
            If Not Value Is Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID Is Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Item_ID Is Nothing AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same Nullable rule as Item_ID, including that a decimal differing only in scale is not
    ''' stored.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then Return Nothing
            Return m_Vendor_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Vendor_ID Is Nothing Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not m_Vendor_ID Is Nothing And Value Is Nothing Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Vendor_ID Is Nothing AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum.
    ''' </summary>
    Public Property SizeUnit() As String
        Get
            Return m_SizeUnit
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SizeUnit) Then
                m_SizeUnit = Value
                NotifyPropertyChanged("SizeUnit")
            ElseIf Not String.IsNullOrEmpty(m_SizeUnit) And String.IsNullOrEmpty(Value) Then
                m_SizeUnit = Value
                NotifyPropertyChanged("SizeUnit")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SizeUnit) AndAlso Not Value.Equals(m_SizeUnit) Then
                m_SizeUnit = Value
                NotifyPropertyChanged("SizeUnit")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum.
    ''' </summary>
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color) Then
                m_Color = Value
                NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(Value) Then
                m_Color = Value
                NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not Value.Equals(m_Color) Then
                m_Color = Value
                NotifyPropertyChanged("Color")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum. Any string is accepted, since the setter does not
    ''' check the content.
    ''' </summary>
    Public Property Activ_YN() As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum.
    ''' </summary>
    Public Property LookupSource() As String
        Get
            Return m_LookupSource
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_LookupSource) Then
                m_LookupSource = Value
                NotifyPropertyChanged("LookupSource")
            ElseIf Not String.IsNullOrEmpty(m_LookupSource) And String.IsNullOrEmpty(Value) Then
                m_LookupSource = Value
                NotifyPropertyChanged("LookupSource")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_LookupSource) AndAlso Not Value.Equals(m_LookupSource) Then
                m_LookupSource = Value
                NotifyPropertyChanged("LookupSource")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then Return Nothing
            Return m_Category_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Category_ID Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Not m_Category_ID Is Nothing And Value Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Category_ID Is Nothing AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same Nullable rule as Item_ID.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then Return Nothing
            Return m_Dept_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Dept_ID Is Nothing Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not m_Dept_ID Is Nothing And Value Is Nothing Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not Value Is Nothing AndAlso Not m_Dept_ID Is Nothing AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum. It is kept separately from Category_ID, and nothing
    ''' here keeps the two in step.
    ''' </summary>
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso Not Value.Equals(m_Category_Name_TX) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same store-and-notify rule as ItemNum. Like the category name, it is not tied to Dept_ID.
    ''' </summary>
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same Nullable rule as Item_ID. A count of 5 changed to 5.0 keeps 5 and raises no
    ''' notification.
    ''' </summary>
    Public Property Current_Inventory_NR() As Nullable(Of Decimal)
        Get
            If m_Current_Inventory_NR Is Nothing Then Return Nothing
            Return m_Current_Inventory_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Current_Inventory_NR Is Nothing Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            ElseIf Not m_Current_Inventory_NR Is Nothing And Value Is Nothing Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            ElseIf Not Value Is Nothing AndAlso Not m_Current_Inventory_NR Is Nothing AndAlso Not Value.Equals(m_Current_Inventory_NR) Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Original* properties return what AcceptChanges last copied. They do not follow later
    ''' edits until AcceptChanges runs again.
    ''' </summary>
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSizeUnit() As String
        Get
            Return m_OrgSizeUnit
        End Get
    End Property
    Public ReadOnly Property OriginalColor() As String
        Get
            Return m_OrgColor
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalLookupSource() As String
        Get
            Return m_OrgLookupSource
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Inventory_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Inventory_NR
        End Get
    End Property
    ''' <summary>
    ''' The key is the live ItemNum, so renaming the item changes its key. It can be Nothing or
    ''' empty.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return ItemNum
        End Get
    End Property
    ''' <summary>
    ''' Shortcut that always accepts, so the loaded values become the baseline at once.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoItemLookup)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values go through the setters, so the setter rules apply: a dto holding "" leaves a Nothing
    ''' field as Nothing, and a dto holding Nothing clears a field that has a value. The order is
    ''' StartDataLoad, field assignments, EndDataLoad, optional accept, then child dtos.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoItemLookup, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' The dto's Guid is taken over so that GetDto later writes the same identity back.
        DtoGUID = dto.DtoGUID
        ' The deleted flag is copied before the data fields.
        IsDeleted = dto.IsDeleted
        ItemNum = dto.ItemNum
        Name_TX = dto.Name_TX
        Item_ID = dto.Item_ID
        Vendor_ID = dto.Vendor_ID
        Style_TX = dto.Style_TX
        SizeUnit = dto.SizeUnit
        Color = dto.Color
        Ref_Item_CD = dto.Ref_Item_CD
        Activ_YN = dto.Activ_YN
        LookupSource = dto.LookupSource
        Category_ID = dto.Category_ID
        Dept_ID = dto.Dept_ID
        Category_Name_TX = dto.Category_Name_TX
        Dept_Name_TX = dto.Dept_Name_TX
        Current_Inventory_NR = dto.Current_Inventory_NR
        EndDataLoad()
        ' With Accept False the baseline stays at its earlier values, so Original* properties and
        ' any change tracking still compare against the state before this load.
        If Accept Then
            AcceptChanges()
        End If
        ' Child dtos load after the baseline is set, so the accept step does not cover them.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new dto on each call and replaces m_Dto. Values are read through the getters, so
    ''' the dto gets exactly the live fields.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoItemLookup
        m_Dto = New PosCommon.dtoItemLookup
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Insert wins over change. An inserted object gets IsInserted True and leaves HasChanges
        ' at the dto's default, even if fields were also edited.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.ItemNum = ItemNum
        m_Dto.Name_TX = Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Style_TX = Style_TX
        m_Dto.SizeUnit = SizeUnit
        m_Dto.Color = Color
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Activ_YN = Activ_YN
        m_Dto.LookupSource = LookupSource
        m_Dto.Category_ID = Category_ID
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_Name_TX = Category_Name_TX
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Current_Inventory_NR = Current_Inventory_NR
        ' Runs after m_Dto is fully filled and before it is returned.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is built with the parameterless constructor, so LoadNew runs, and the values go
    ''' through the setters in the listed order, which can raise notifications. It gets a new Guid
    ''' and leaves out IsDeleted, the Old and Org copies, the parent list and the dto. Empty strings
    ''' in the source turn into Nothing in the copy, under the ItemNum rule.
    ''' </summary>
    Public Function GetClone() As ItemLookup
        Return New PosBeData.ItemLookup With {
            .DtoGUID = Guid.NewGuid(),
            .ItemNum = ItemNum,
            .Name_TX = Name_TX,
            .Item_ID = Item_ID,
            .Vendor_ID = Vendor_ID,
            .Style_TX = Style_TX,
            .SizeUnit = SizeUnit,
            .Color = Color,
            .Ref_Item_CD = Ref_Item_CD,
            .Activ_YN = Activ_YN,
            .LookupSource = LookupSource,
            .Category_ID = Category_ID,
            .Dept_ID = Dept_ID,
            .Category_Name_TX = Category_Name_TX,
            .Dept_Name_TX = Dept_Name_TX,
            .Current_Inventory_NR = Current_Inventory_NR
            }
    End Function
End Class
