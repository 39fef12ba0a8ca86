' Wraps one parts-list row as a bindable business object that keeps three copies of its eighteen
' data fields: the live values, a snapshot taken when an edit begins, and a baseline taken when
' changes are accepted. Values arrive either through the value constructor, which writes the
' fields directly, or through LoadDataFromDto, which runs them through the change-checking setters
' inside a base-class data load and then, by default, accepts them as the baseline. The setters
' raise a property-change notification only when a value really changes. CancelEdit rolls the live
' fields back to the edit snapshot. GetDto packs the live values into a fresh dto with insert or
' change flags, and GetClone copies them into a new object with its own GUID.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_PartsList
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Plain auto-property outside the tracked set. It has no edit snapshot or baseline copy and
    ''' raises no change notification. The value constructor, LoadDataFromDto, GetDto and GetClone
    ''' do not carry it, so it starts as Nothing and is lost on a dto round trip or a clone.
    ''' </summary>
    <ComponentModel.Bindable(True)> _
    Public Property Amnt_NR As Nullable(Of Decimal)
#Region "Constructors"

    ''' <summary>
    ''' Create a new empty V_PartsList object.
    ''' </summary>
    Public Sub New()
        ' Only this constructor calls LoadNew. The value constructor below does not.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Create a new V_PartsList object from values.
    ''' </summary>
    Public Sub New(nOptions_Value_ID As Nullable(Of Decimal), nOptionValue As String,
                   nOptions_Category_ID As Nullable(Of Decimal), nOption_Category_Name_TX As String,
                   nItem_ID As Nullable(Of Decimal), nName_TX As String,
                   nDesc_TX As String, nAdjust_Price_NR As Nullable(Of Decimal),
                   nDept_ID As Nullable(Of Decimal), nCategory_ID As Nullable(Of Decimal),
                   nSub_Category_ID As Nullable(Of Decimal), nUPC_TX As String,
                   nColor As String, nItemType As String,
                   nDept As String, nCategory As String, nSub_Category As String,
                   nProduct_Exp_DT As Nullable(Of DateTime))
        ' Fields are written directly, bypassing the setters, so no setter logic or notification
        ' runs. The Original* baseline stays Nothing until AcceptChanges is called.
        m_Options_Value_ID = nOptions_Value_ID
        m_OptionValue = nOptionValue
        m_Options_Category_ID = nOptions_Category_ID
        m_Option_Category_Name_TX = nOption_Category_Name_TX
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Desc_TX = nDesc_TX
        m_Adjust_Price_NR = nAdjust_Price_NR
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_UPC_TX = nUPC_TX
        m_Color = nColor
        m_ItemType = nItemType
        m_Dept = nDept
        m_Category = nCategory
        m_Sub_Category = nSub_Category
        m_Product_Exp_DT = nProduct_Exp_DT
    End Sub

    ''' <summary>
    ''' Copies each live value into the baseline that the Original* properties report. Any field
    ''' added to the class needs a matching line here, or its Original value will lag behind the
    ''' live one.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgOptions_Value_ID = m_Options_Value_ID
        m_OrgOptionValue = m_OptionValue
        m_OrgOptions_Category_ID = m_Options_Category_ID
        m_OrgOption_Category_Name_TX = m_Option_Category_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        m_OrgAdjust_Price_NR = m_Adjust_Price_NR
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgUPC_TX = m_UPC_TX
        m_OrgColor = m_Color
        m_OrgItemType = m_ItemType
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSub_Category = m_Sub_Category
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        ' The base acceptance runs only after the baseline copy is complete.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only on the first call of an edit. A repeated BeginEdit while already
    ''' editing keeps the earlier snapshot, so CancelEdit returns to the state from before the first
    ''' BeginEdit of that edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldOptions_Value_ID = m_Options_Value_ID
            m_OldOptionValue = m_OptionValue
            m_OldOptions_Category_ID = m_Options_Category_ID
            m_OldOption_Category_Name_TX = m_Option_Category_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldAdjust_Price_NR = m_Adjust_Price_NR
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldUPC_TX = m_UPC_TX
            m_OldColor = m_Color
            m_OldItemType = m_ItemType
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSub_Category = m_Sub_Category
            m_OldProduct_Exp_DT = m_Product_Exp_DT
        End If
        ' Set even when already editing. In this class only CancelEdit clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields straight from the edit snapshot, bypassing the setters, so bound
    ''' controls get no per-property notification for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Options_Value_ID = m_OldOptions_Value_ID
            m_OptionValue = m_OldOptionValue
            m_Options_Category_ID = m_OldOptions_Category_ID
            m_Option_Category_Name_TX = m_OldOption_Category_Name_TX
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            m_Adjust_Price_NR = m_OldAdjust_Price_NR
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_UPC_TX = m_OldUPC_TX
            m_Color = m_OldColor
            m_ItemType = m_OldItemType
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_Sub_Category = m_OldSub_Category
            m_Product_Exp_DT = m_OldProduct_Exp_DT
        End If
        ' This check runs whether or not an edit was open. A new object that has a parent list is
        ' removed from that list on cancel, even if BeginEdit was never called.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
#End Region

#Region "Variables"
    ''' <summary>
    ''' Identity of the dto this object mirrors. LoadDataFromDto copies it in, GetDto copies it out,
    ''' and GetClone gives the copy a fresh GUID.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Holds the last dto loaded by LoadDataFromDto or built by GetDto. GetDto replaces it with a
    ''' new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_PartsList
    ''' <summary>
    ''' Live values, read and written by the public properties and restored by CancelEdit.
    ''' </summary>
    Private m_Options_Value_ID As Nullable(Of Decimal)
    Private m_OptionValue As String
    Private m_Options_Category_ID As Nullable(Of Decimal)
    Private m_Option_Category_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Adjust_Price_NR As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    Private m_Product_Exp_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Private m_OldOptions_Value_ID As Nullable(Of Decimal)
    Private m_OldOptionValue As String
    Private m_OldOptions_Category_ID As Nullable(Of Decimal)
    Private m_OldOption_Category_Name_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldAdjust_Price_NR As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldUPC_TX As String
    Private m_OldColor As String
    Private m_OldItemType As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSub_Category As String
    Private m_OldProduct_Exp_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Baseline, filled by AcceptChanges and exposed read-only through the Original* properties.
    ''' These stay Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgOptions_Value_ID As Nullable(Of Decimal)
    Private m_OrgOptionValue As String
    Private m_OrgOptions_Category_ID As Nullable(Of Decimal)
    Private m_OrgOption_Category_Name_TX As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgAdjust_Price_NR As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgUPC_TX As String
    Private m_OrgColor As String
    Private m_OrgItemType As String
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgSub_Category As String
    Private m_OrgProduct_Exp_DT As Nullable(Of DateTime)
#End Region

#Region "Properties"

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can set the owner without going through the
    ''' property. CancelEdit reads it to detach a new object from its list.
    ''' </summary>
    Friend m_ParentList As V_PartsListCollection
    ''' <summary>
    ''' Provides reference to the collection containing this object.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Property ParentList() As V_PartsListCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_PartsListCollection)
            ' Set with no checks and no notification. If this is Nothing, CancelEdit has no list
            ' to remove the object from.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Display text that joins the name and the option value with a space-padded em dash (code
    ''' point U+2014). For example, Name_TX "Widget" and OptionValue "Large" give "Widget — Large".
    ''' When OptionValue is Nothing or empty, the name alone is returned, and that may itself be
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property NameWithOptionValue As String
        Get
            If Not String.IsNullOrEmpty(OptionValue) Then
                Return String.Format("{0} {1} {2}", Name_TX, Char.ConvertFromUtf32(&H2014), OptionValue)
            Else
                Return Name_TX
            End If
        End Get
    End Property

    ''' <summary>
    ''' Plain property with no change check and no notification.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Options_Value_ID() As Nullable(Of Decimal)
        Get
            ' Returns the stored nullable unchanged. The Is Nothing test and the .Value path give
            ' the same result as returning the field.
            If m_Options_Value_ID Is Nothing Then Return Nothing
            Return m_Options_Value_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            ' The setter stores and notifies in three cases only: Nothing to a value, a value to
            ' Nothing, and one value to a different one. For example, 5 over 5 or Nothing over
            ' Nothing is skipped silently, while 5 over 7 is stored and announced. Every nullable
            ' property below follows the same three-branch pattern.
            If value.HasValue And (Not m_Options_Value_ID.HasValue) Then
                m_Options_Value_ID = value
                MyBase.NotifyPropertyChanged("Options_Value_ID")
            ElseIf m_Options_Value_ID.HasValue And Not value.HasValue Then
                m_Options_Value_ID = value
                MyBase.NotifyPropertyChanged("Options_Value_ID")
            ElseIf value.HasValue AndAlso m_Options_Value_ID.HasValue AndAlso (Not value.Equals(m_Options_Value_ID)) Then
                m_Options_Value_ID = value
                MyBase.NotifyPropertyChanged("Options_Value_ID")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property OptionValue() As String
        Get
            Return m_OptionValue
        End Get
        Set(value As String)
            ' For strings, Nothing and "" count as the same empty value. Setting "" over Nothing,
            ' or Nothing over "", neither stores nor notifies, so the field keeps whichever empty
            ' form it already had. Non-empty values are compared with String.Equals, which is
            ' ordinal and case-sensitive, so "abc" over "ABC" is stored and announced. Every
            ' string property below follows this pattern.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_OptionValue) Then
                m_OptionValue = value
                MyBase.NotifyPropertyChanged("OptionValue")
            ElseIf Not String.IsNullOrEmpty(m_OptionValue) And String.IsNullOrEmpty(value) Then
                m_OptionValue = value
                MyBase.NotifyPropertyChanged("OptionValue")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_OptionValue) AndAlso Not value.Equals(m_OptionValue) Then
                ' Notifies only under the OptionValue name, so NameWithOptionValue, which depends
                ' on it, gets no notification of its own.
                m_OptionValue = value
                MyBase.NotifyPropertyChanged("OptionValue")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Options_Category_ID() As Nullable(Of Decimal)
        Get
            If m_Options_Category_ID Is Nothing Then Return Nothing
            Return m_Options_Category_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And (Not m_Options_Category_ID.HasValue) Then
                m_Options_Category_ID = value
                MyBase.NotifyPropertyChanged("Options_Category_ID")
            ElseIf m_Options_Category_ID.HasValue And Not value.HasValue Then
                m_Options_Category_ID = value
                MyBase.NotifyPropertyChanged("Options_Category_ID")
            ElseIf value.HasValue AndAlso m_Options_Category_ID.HasValue AndAlso (Not value.Equals(m_Options_Category_ID)) Then
                m_Options_Category_ID = value
                MyBase.NotifyPropertyChanged("Options_Category_ID")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Option_Category_Name_TX() As String
        Get
            Return m_Option_Category_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Option_Category_Name_TX) Then
                m_Option_Category_Name_TX = value
                MyBase.NotifyPropertyChanged("Option_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Option_Category_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Option_Category_Name_TX = value
                MyBase.NotifyPropertyChanged("Option_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Option_Category_Name_TX) AndAlso Not value.Equals(m_Option_Category_Name_TX) Then
                m_Option_Category_Name_TX = value
                MyBase.NotifyPropertyChanged("Option_Category_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Item_ID is also what PkId returns, so changing it changes the key that PkId reports.
    ''' </summary>
    <ComponentModel.Bindable(True)> _
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then Return Nothing
            Return m_Item_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And (Not m_Item_ID.HasValue) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso (Not value.Equals(m_Item_ID)) Then
                m_Item_ID = value
                MyBase.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Like OptionValue, a change here notifies only under Name_TX, not under
            ' NameWithOptionValue.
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

    <ComponentModel.Bindable(True)> _
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = value
                MyBase.NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Desc_TX = value
                MyBase.NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not value.Equals(m_Desc_TX) Then
                m_Desc_TX = value
                MyBase.NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Adjust_Price_NR() As Nullable(Of Decimal)
        Get
            If m_Adjust_Price_NR Is Nothing Then Return Nothing
            Return m_Adjust_Price_NR.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And (Not m_Adjust_Price_NR.HasValue) Then
                m_Adjust_Price_NR = value
                MyBase.NotifyPropertyChanged("Adjust_Price_NR")
            ElseIf m_Adjust_Price_NR.HasValue And Not value.HasValue Then
                m_Adjust_Price_NR = value
                MyBase.NotifyPropertyChanged("Adjust_Price_NR")
            ElseIf value.HasValue AndAlso m_Adjust_Price_NR.HasValue AndAlso (Not value.Equals(m_Adjust_Price_NR)) Then
                ' Decimal equality compares numeric value, not scale. So 2.50 over 2.5 counts as
                ' unchanged and is not announced.
                m_Adjust_Price_NR = value
                MyBase.NotifyPropertyChanged("Adjust_Price_NR")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then Return Nothing
            Return m_Dept_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And (Not m_Dept_ID.HasValue) Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso (Not value.Equals(m_Dept_ID)) Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then Return Nothing
            Return m_Category_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And (Not m_Category_ID.HasValue) Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso (Not value.Equals(m_Category_ID)) Then
                m_Category_ID = value
                MyBase.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID Is Nothing Then Return Nothing
            Return m_Sub_Category_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And (Not m_Sub_Category_ID.HasValue) Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso (Not value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = value
                MyBase.NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                MyBase.NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                MyBase.NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then
                ' The comparison is on text, so a UPC that differs only in letter case or by
                ' leading zeros counts as a change.
                m_UPC_TX = value
                MyBase.NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color) Then
                m_Color = value
                MyBase.NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(m_Color) And String.IsNullOrEmpty(value) Then
                m_Color = value
                MyBase.NotifyPropertyChanged("Color")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Color) AndAlso Not value.Equals(m_Color) Then
                m_Color = value
                MyBase.NotifyPropertyChanged("Color")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemType) Then
                m_ItemType = value
                MyBase.NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(m_ItemType) And String.IsNullOrEmpty(value) Then
                m_ItemType = value
                MyBase.NotifyPropertyChanged("ItemType")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ItemType) AndAlso Not value.Equals(m_ItemType) Then
                m_ItemType = value
                MyBase.NotifyPropertyChanged("ItemType")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            ' Dept, Category and Sub_Category hold text alongside Dept_ID, Category_ID and
            ' Sub_Category_ID. No setter keeps a name and its ID in step, so each has to be set
            ' separately.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
                m_Dept = value
                MyBase.NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then
                m_Category = value
                MyBase.NotifyPropertyChanged("Category")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sub_Category) Then
                m_Sub_Category = value
                MyBase.NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(m_Sub_Category) And String.IsNullOrEmpty(value) Then
                m_Sub_Category = value
                MyBase.NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category) AndAlso Not value.Equals(m_Sub_Category) Then
                m_Sub_Category = value
                MyBase.NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property

    <ComponentModel.Bindable(True)> _
    Public Property Product_Exp_DT() As Nullable(Of DateTime)
        Get
            If m_Product_Exp_DT Is Nothing Then Return Nothing
            Return m_Product_Exp_DT.Value
        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And (Not m_Product_Exp_DT.HasValue) Then
                m_Product_Exp_DT = value
                MyBase.NotifyPropertyChanged("Product_Exp_DT")
            ElseIf m_Product_Exp_DT.HasValue And Not value.HasValue Then
                m_Product_Exp_DT = value
                MyBase.NotifyPropertyChanged("Product_Exp_DT")
            ElseIf value.HasValue AndAlso m_Product_Exp_DT.HasValue AndAlso (Not value.Equals(m_Product_Exp_DT)) Then
                ' DateTime equality compares ticks only. A value that differs just in Kind, with
                ' the same clock reading, counts as unchanged.
                m_Product_Exp_DT = value
                MyBase.NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Baseline value from the last AcceptChanges. Comparing it with Options_Value_ID shows whether
    ''' the field was edited since then. Each Original* property below works the same way and is
    ''' hidden from property browsers.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property OriginalOptions_Value_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgOptions_Value_ID
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalOptionValue() As String
        Get
            Return m_OrgOptionValue
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalOptions_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgOptions_Category_ID
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalOption_Category_Name_TX() As String
        Get
            Return m_OrgOption_Category_Name_TX
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalAdjust_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAdjust_Price_NR
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalColor() As String
        Get
            Return m_OrgColor
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalItemType() As String
        Get
            Return m_OrgItemType
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalSub_Category() As String
        Get
            Return m_OrgSub_Category
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property OriginalProduct_Exp_DT() As Nullable(Of DateTime)
        Get
            ' None of the baseline readers has a setter, so only AcceptChanges moves these values.
            Return m_OrgProduct_Exp_DT
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Override of the PkId property in base class that returns the primary key, Item_ID, for this dto.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns Item_ID boxed as an Object, so an object with no Item_ID yields Nothing
            ' rather than a number.
            Return Item_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(dto As dtoV_PartsList)
        ' Loads a dto and accepts its values as the baseline in one step.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept set to False, the setters still update the live values but the baseline keeps
    ''' its earlier contents. Any loaded value that differs from the baseline then shows up as a
    ''' difference from its Original* property.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_PartsList, Accept As Boolean)
        ' The setter calls sit between StartDataLoad and EndDataLoad so the base class can
        ' handle them as one load.
        MyBase.StartDataLoad()
        ' m_Dto is assigned before any field of the dto is read. A Nothing dto therefore leaves
        ' m_Dto as Nothing and throws a NullReferenceException on the next line.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values pass through the setters, so a dto value equal to the current one, or an empty
        ' string over Nothing, is not reassigned and raises no notification.
        Options_Value_ID = dto.Options_Value_ID
        OptionValue = dto.OptionValue
        Options_Category_ID = dto.Options_Category_ID
        Option_Category_Name_TX = dto.Option_Category_Name_TX
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Desc_TX = dto.Desc_TX
        Adjust_Price_NR = dto.Adjust_Price_NR
        Dept_ID = dto.Dept_ID
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        UPC_TX = dto.UPC_TX
        Color = dto.Color
        ItemType = dto.ItemType
        Dept = dto.Dept
        Category = dto.Category
        Sub_Category = dto.Sub_Category
        Product_Exp_DT = dto.Product_Exp_DT
        MyBase.EndDataLoad()
        ' Acceptance follows EndDataLoad, so the baseline is taken from the fully loaded values.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded last, after this object's own fields and baseline are complete.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_PartsList
        ' A new dto is built on every call instead of reusing the loaded one, so no flags from an
        ' earlier dto carry over.
        m_Dto = New dtoV_PartsList
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied independently of the flags below, so a dto can carry IsDeleted
        ' together with IsInserted or HasChanges.
        m_Dto.IsDeleted = IsDeleted
        ' Insert wins over change. An inserted object sets IsInserted only and leaves HasChanges
        ' at the dto's default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, which return the stored fields, so Nothing and
        ' empty strings reach the dto in whichever form the field holds.
        m_Dto.Options_Value_ID = Options_Value_ID
        m_Dto.OptionValue = OptionValue
        m_Dto.Options_Category_ID = Options_Category_ID
        m_Dto.Option_Category_Name_TX = Option_Category_Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Desc_TX = Desc_TX
        m_Dto.Adjust_Price_NR = Adjust_Price_NR
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Color = Color
        m_Dto.ItemType = ItemType
        m_Dto.Dept = Dept
        m_Dto.Category = Category
        m_Dto.Sub_Category = Sub_Category
        m_Dto.Product_Exp_DT = Product_Exp_DT
        ' Called only after every field is copied and m_Dto points at the new instance.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone starts from the empty constructor and receives the eighteen tracked values through
    ''' the setters, so each non-empty value raises a notification on the clone. IsDeleted,
    ''' ParentList, Amnt_NR and the Original* baseline are not copied.
    ''' </summary>
    Public Function GetClone() As V_PartsList
        Dim oClone As V_PartsList
        oClone = New V_PartsList
        With oClone
            ' A fresh GUID gives the clone its own identity, separate from the source's.
            .DtoGUID = Guid.NewGuid
            .Options_Value_ID = Options_Value_ID
            .OptionValue = OptionValue
            .Options_Category_ID = Options_Category_ID
            .Option_Category_Name_TX = Option_Category_Name_TX
            .Item_ID = Item_ID
            .Name_TX = Name_TX
            .Desc_TX = Desc_TX
            .Adjust_Price_NR = Adjust_Price_NR
            .Dept_ID = Dept_ID
            .Category_ID = Category_ID
            .Sub_Category_ID = Sub_Category_ID
            .UPC_TX = UPC_TX
            .Color = Color
            .ItemType = ItemType
            .Dept = Dept
            .Category = Category
            .Sub_Category = Sub_Category
            .Product_Exp_DT = Product_Exp_DT
        End With
        Return oClone
    End Function

#End Region

End Class
