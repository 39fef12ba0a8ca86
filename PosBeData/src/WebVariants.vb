' Holds one web variant row as an editable object that moves values between a dtoWebVariants
' transfer object and calling code. Values come in through LoadDataFromDto or the full
' constructor. They change through property setters that store a value and raise a change
' notification only when it really differs. They leave again through GetDto or GetClone. Three
' parallel field sets cover the same seventeen columns: the current values, a snapshot that
' BeginEdit takes and CancelEdit restores, and a baseline that AcceptChanges copies and the
' Original properties expose.
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' The seventeen columns are listed in full in the constructor, AcceptChanges, BeginEdit,
''' CancelEdit, the property region, both Old/Org field lists, LoadDataFromDto, GetDto and GetClone,
''' so adding or removing a column means touching every one of those lists to keep the three field
''' sets in step.
''' </summary>
Public Class WebVariants

    Inherits BaseBizDataObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Carried to and from the transfer object. GetClone gives the copy a new one while keeping
    ''' Web_Variant_ID, so this GUID is not tied to the row key.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the transfer object last handled: the one passed to LoadDataFromDto, or the one GetDto
    ''' builds, which replaces it on every GetDto call.
    ''' </summary>
    Private m_Dto As dtoWebVariants
    ''' <summary>
    ''' Current value of the row key and the value PkId returns. Like the other current fields it
    ''' starts as Nothing, which the setters treat as no value.
    ''' </summary>
    Private m_Web_Variant_ID As Nullable(Of Decimal) = Nothing
    Private m_Web_Variant_Parent_Item_ID As Nullable(Of Decimal) = Nothing
    Private m_Ref_Variant_Type_CD As String = Nothing
    Private m_Web_Variant_Image_ID As Nullable(Of Decimal) = Nothing
    Private m_Web_Variant_Option_TX As String = Nothing
    Private m_Web_Variant_Order_NR As Nullable(Of Decimal) = Nothing
    Private m_Creat_DT As Nullable(Of DateTime) = Nothing
    Private m_Creat_BY As String = Nothing
    Private m_Mod_DT As Nullable(Of DateTime) = Nothing
    Private m_Mod_BY As String = Nothing
    Private m_Activ_YN As String = Nothing
    Private m_Web_Variant_Child_Item_ID As Nullable(Of Decimal) = Nothing
    Private m_Ref_Variant_Option2_Type_CD As String = Nothing
    Private m_Web_Variant_Option2_TX As String = Nothing
    Private m_Ref_Variant_Option3_Type_CD As String = Nothing
    Private m_Web_Variant_Option3_TX As String = Nothing
    Private m_Web_Variant_Link_ID As Nullable(Of Decimal) = Nothing
#End Region
#Region " Constructors "
    ''' <summary>
    ''' Runs LoadNew before anything else. GetClone builds its copy through this constructor, so
    ''' whatever LoadNew sets is in place before the clone's property setters run.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes all seventeen fields directly, bypassing the property setters. No change notification
    ''' is raised, and the setters' empty-string rules do not apply, so an empty string and Nothing
    ''' are both stored exactly as passed. LoadNew is not called here, and the Old and Org sets stay
    ''' Nothing until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(nWeb_Variant_ID As Nullable(Of Decimal), nWeb_Variant_Parent_Item_ID As Nullable(Of Decimal), nRef_Variant_Type_CD As String, nWeb_Variant_Image_ID As Nullable(Of Decimal), nWeb_Variant_Option_TX As String, nWeb_Variant_Order_NR As Nullable(Of Decimal), nCreat_DT As Nullable(Of DateTime), nCreat_BY As String, nMod_DT As Nullable(Of DateTime), nMod_BY As String, nActiv_YN As String, nWeb_Variant_Child_Item_ID As Nullable(Of Decimal), nRef_Variant_Option2_Type_CD As String, nWeb_Variant_Option2_TX As String, nRef_Variant_Option3_Type_CD As String, nWeb_Variant_Option3_TX As String, nWeb_Variant_Link_ID As Nullable(Of Decimal))
        Me.m_Web_Variant_ID = nWeb_Variant_ID
        Me.m_Web_Variant_Parent_Item_ID = nWeb_Variant_Parent_Item_ID
        Me.m_Ref_Variant_Type_CD = nRef_Variant_Type_CD
        Me.m_Web_Variant_Image_ID = nWeb_Variant_Image_ID
        Me.m_Web_Variant_Option_TX = nWeb_Variant_Option_TX
        Me.m_Web_Variant_Order_NR = nWeb_Variant_Order_NR
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Web_Variant_Child_Item_ID = nWeb_Variant_Child_Item_ID
        Me.m_Ref_Variant_Option2_Type_CD = nRef_Variant_Option2_Type_CD
        Me.m_Web_Variant_Option2_TX = nWeb_Variant_Option2_TX
        Me.m_Ref_Variant_Option3_Type_CD = nRef_Variant_Option3_Type_CD
        Me.m_Web_Variant_Option3_TX = nWeb_Variant_Option3_TX
        Me.m_Web_Variant_Link_ID = nWeb_Variant_Link_ID
    End Sub
#End Region
#Region " Interface Implimentations "
#Region " CollectionBase Overrides "
#End Region
#Region " Parent Collection Reference "
    ''' <summary>
    ''' Owning collection. It is declared Friend, so code in the same assembly can set it without
    ''' the property. CancelEdit reads it to take an unsaved new object back out of its list.
    ''' </summary>
    Friend m_ParentList As WebVariantsCollection

    Public Property ParentList As WebVariantsCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(Value As WebVariantsCollection)
            Me.m_ParentList = Value
        End Set
    End Property

#End Region
#Region " Copy From "

#End Region
#End Region
    ''' <summary>
    ''' Makes the current values the new baseline. Each Org field takes its matching current value,
    ''' so every Original property equals its current property right afterwards. The copies are made
    ''' before MyBase.AcceptChanges, so the baseline is already in place when the base class runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgWeb_Variant_ID = Me.m_Web_Variant_ID
        Me.m_OrgWeb_Variant_Parent_Item_ID = Me.m_Web_Variant_Parent_Item_ID
        Me.m_OrgRef_Variant_Type_CD = Me.m_Ref_Variant_Type_CD
        Me.m_OrgWeb_Variant_Image_ID = Me.m_Web_Variant_Image_ID
        Me.m_OrgWeb_Variant_Option_TX = Me.m_Web_Variant_Option_TX
        Me.m_OrgWeb_Variant_Order_NR = Me.m_Web_Variant_Order_NR
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgWeb_Variant_Child_Item_ID = Me.m_Web_Variant_Child_Item_ID
        Me.m_OrgRef_Variant_Option2_Type_CD = Me.m_Ref_Variant_Option2_Type_CD
        Me.m_OrgWeb_Variant_Option2_TX = Me.m_Web_Variant_Option2_TX
        Me.m_OrgRef_Variant_Option3_Type_CD = Me.m_Ref_Variant_Option3_Type_CD
        Me.m_OrgWeb_Variant_Option3_TX = Me.m_Web_Variant_Option3_TX
        Me.m_OrgWeb_Variant_Link_ID = Me.m_Web_Variant_Link_ID
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot that CancelEdit restores. The guard keeps the first snapshot on nested or
    ''' repeated calls. For example: BeginEdit, set Activ_YN to "N", call BeginEdit again, then
    ''' CancelEdit. The value restored is the one from before the first call, not "N".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldWeb_Variant_ID = Me.m_Web_Variant_ID
            Me.m_OldWeb_Variant_Parent_Item_ID = Me.m_Web_Variant_Parent_Item_ID
            Me.m_OldRef_Variant_Type_CD = Me.m_Ref_Variant_Type_CD
            Me.m_OldWeb_Variant_Image_ID = Me.m_Web_Variant_Image_ID
            Me.m_OldWeb_Variant_Option_TX = Me.m_Web_Variant_Option_TX
            Me.m_OldWeb_Variant_Order_NR = Me.m_Web_Variant_Order_NR
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldWeb_Variant_Child_Item_ID = Me.m_Web_Variant_Child_Item_ID
            Me.m_OldRef_Variant_Option2_Type_CD = Me.m_Ref_Variant_Option2_Type_CD
            Me.m_OldWeb_Variant_Option2_TX = Me.m_Web_Variant_Option2_TX
            Me.m_OldRef_Variant_Option3_Type_CD = Me.m_Ref_Variant_Option3_Type_CD
            Me.m_OldWeb_Variant_Option3_TX = Me.m_Web_Variant_Option3_TX
            Me.m_OldWeb_Variant_Link_ID = Me.m_Web_Variant_Link_ID
        End If
        ' Set after the snapshot on every call. Within this class only CancelEdit sets it back to
        ' False.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot from the first BeginEdit by writing the Old fields straight into the
    ''' current fields. No property change notifications are raised for the restored values. Without
    ''' a prior BeginEdit the guard skips the restore entirely.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Web_Variant_ID = Me.m_OldWeb_Variant_ID
            Me.m_Web_Variant_Parent_Item_ID = Me.m_OldWeb_Variant_Parent_Item_ID
            Me.m_Ref_Variant_Type_CD = Me.m_OldRef_Variant_Type_CD
            Me.m_Web_Variant_Image_ID = Me.m_OldWeb_Variant_Image_ID
            Me.m_Web_Variant_Option_TX = Me.m_OldWeb_Variant_Option_TX
            Me.m_Web_Variant_Order_NR = Me.m_OldWeb_Variant_Order_NR
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Web_Variant_Child_Item_ID = Me.m_OldWeb_Variant_Child_Item_ID
            Me.m_Ref_Variant_Option2_Type_CD = Me.m_OldRef_Variant_Option2_Type_CD
            Me.m_Web_Variant_Option2_TX = Me.m_OldWeb_Variant_Option2_TX
            Me.m_Ref_Variant_Option3_Type_CD = Me.m_OldRef_Variant_Option3_Type_CD
            Me.m_Web_Variant_Option3_TX = Me.m_OldWeb_Variant_Option3_TX
            Me.m_Web_Variant_Link_ID = Me.m_OldWeb_Variant_Link_ID
        End If
        ' Runs whether or not an edit was open. A new object that has a parent list is removed
        ' from that list on any CancelEdit, even one with no matching BeginEdit.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot instead of keeping the old
        ' one.
        Me.m_Editing = False
    End Sub

#Region "Property GUID"
    Public Property DtoGUID As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

#End Region
#Region " Properties "

    ''' <summary>
    ''' The getter yields Nothing when no value is stored, otherwise a Nullable holding the same
    ''' number. The setter stores and notifies in exactly three cases: no value to a value, a value
    ''' to no value, or a value to a different value. Assigning the same value stores nothing and
    ''' raises nothing.
    ''' </summary>
    Public Property Web_Variant_ID As Nullable(Of Decimal)
        Get
            If Not Me.m_Web_Variant_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Web_Variant_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value.HasValue And (Not Me.m_Web_Variant_ID.HasValue) Then
                Me.m_Web_Variant_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_ID")
            ElseIf Me.m_Web_Variant_ID.HasValue And Not Value.HasValue Then
                Me.m_Web_Variant_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_ID")
            ElseIf Value.HasValue AndAlso Me.m_Web_Variant_ID.HasValue AndAlso Not Value.Equals(Me.m_Web_Variant_ID) Then
                Me.m_Web_Variant_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case setter as Web_Variant_ID. For example, 12 over Nothing notifies
    ''' through the first branch, Nothing over 12 notifies through the second, and 12 over 12 does
    ''' nothing.
    ''' </summary>
    Public Property Web_Variant_Parent_Item_ID As Nullable(Of Decimal)
        Get
            If Not Me.m_Web_Variant_Parent_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Web_Variant_Parent_Item_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value.HasValue And (Not Me.m_Web_Variant_Parent_Item_ID.HasValue) Then
                Me.m_Web_Variant_Parent_Item_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Parent_Item_ID")
            ElseIf Me.m_Web_Variant_Parent_Item_ID.HasValue And Not Value.HasValue Then
                Me.m_Web_Variant_Parent_Item_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Parent_Item_ID")
            ElseIf Value.HasValue AndAlso Me.m_Web_Variant_Parent_Item_ID.HasValue AndAlso Not Value.Equals(Me.m_Web_Variant_Parent_Item_ID) Then
                Me.m_Web_Variant_Parent_Item_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Parent_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setters test with String.IsNullOrEmpty, so Nothing and the empty string both count as
    ''' no value, and switching between the two is never treated as a change.
    ''' </summary>
    Public Property Ref_Variant_Type_CD As String
        Get
            Return Me.m_Ref_Variant_Type_CD
        End Get
        Set(Value As String)
            ' Trace with the current value Nothing and the new value "": all three conditions are
            ' False, so the field stays Nothing and no notification fires. Likewise, a stored ""
            ' stays "" when Nothing is assigned.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Variant_Type_CD) Then
                Me.m_Ref_Variant_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Variant_Type_CD) And String.IsNullOrEmpty(Value) Then
                Me.m_Ref_Variant_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Variant_Type_CD) AndAlso Not Value.Equals(Me.m_Ref_Variant_Type_CD) Then
                Me.m_Ref_Variant_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as the other decimal columns. Assigning Nothing over 7 stores Nothing through
    ''' the second branch and notifies.
    ''' </summary>
    Public Property Web_Variant_Image_ID As Nullable(Of Decimal)
        Get
            If Not Me.m_Web_Variant_Image_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Web_Variant_Image_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value.HasValue And (Not Me.m_Web_Variant_Image_ID.HasValue) Then
                Me.m_Web_Variant_Image_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Image_ID")
            ElseIf Me.m_Web_Variant_Image_ID.HasValue And Not Value.HasValue Then
                Me.m_Web_Variant_Image_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Image_ID")
            ElseIf Value.HasValue AndAlso Me.m_Web_Variant_Image_ID.HasValue AndAlso Not Value.Equals(Me.m_Web_Variant_Image_ID) Then
                Me.m_Web_Variant_Image_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Image_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only null and empty count as no value, not whitespace. Assigning " " over Nothing stores the
    ''' space and notifies, because IsNullOrEmpty(" ") is False.
    ''' </summary>
    Public Property Web_Variant_Option_TX As String
        Get
            Return Me.m_Web_Variant_Option_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Web_Variant_Option_TX) Then
                Me.m_Web_Variant_Option_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Web_Variant_Option_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Web_Variant_Option_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Web_Variant_Option_TX) AndAlso Not Value.Equals(Me.m_Web_Variant_Option_TX) Then
                Me.m_Web_Variant_Option_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the decimal setter pattern. 2 over 3 notifies through the third branch; 3 over 3.0 does
    ''' not, because the two compare as equal.
    ''' </summary>
    Public Property Web_Variant_Order_NR As Nullable(Of Decimal)
        Get
            If Not Me.m_Web_Variant_Order_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Web_Variant_Order_NR.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value.HasValue And (Not Me.m_Web_Variant_Order_NR.HasValue) Then
                Me.m_Web_Variant_Order_NR = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Order_NR")
            ElseIf Me.m_Web_Variant_Order_NR.HasValue And Not Value.HasValue Then
                Me.m_Web_Variant_Order_NR = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Order_NR")
            ElseIf Value.HasValue AndAlso Me.m_Web_Variant_Order_NR.HasValue AndAlso Not Value.Equals(Me.m_Web_Variant_Order_NR) Then
                Me.m_Web_Variant_Order_NR = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Order_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime.Equals compares ticks only. A value that differs from the stored one only in Kind
    ''' (Local, Utc or Unspecified) is treated as unchanged, and the stored Kind is kept.
    ''' </summary>
    Public Property Creat_DT As Nullable(Of DateTime)
        Get
            If Not Me.m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(Me.m_Creat_DT.Value)
            End If
        End Get
        Set(Value As Nullable(Of DateTime))
            ' Setting a date over Nothing always takes this first branch, whatever the date is.
            If Value.HasValue And (Not Me.m_Creat_DT.HasValue) Then
                Me.m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
                Me.m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not Value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the string setter rules. An empty string arriving here never overwrites Nothing, and
    ''' Nothing never overwrites an empty string.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same tick comparison as Creat_DT. A time even one tick later than the stored one
    ''' counts as a change and notifies.
    ''' </summary>
    Public Property Mod_DT As Nullable(Of DateTime)
        Get
            If Not Me.m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(Me.m_Mod_DT.Value)
            End If
        End Get
        Set(Value As Nullable(Of DateTime))
            If Value.HasValue And (Not Me.m_Mod_DT.HasValue) Then
                Me.m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not Value.HasValue Then
                Me.m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the string setter pattern. The getter returns the stored reference as is, so it can
    ''' return either Nothing or "" depending on how the field was last written.
    ''' </summary>
    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores any string as given, with no check against a fixed set. Only the emptiness and
    ''' ordinal-equality tests decide whether the value is stored.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal setter pattern, with notification under the property name
    ''' "Web_Variant_Child_Item_ID". Each setter passes its own name, so a copied setter must have
    ''' its name string updated too.
    ''' </summary>
    Public Property Web_Variant_Child_Item_ID As Nullable(Of Decimal)
        Get
            If Not Me.m_Web_Variant_Child_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Web_Variant_Child_Item_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value.HasValue And (Not Me.m_Web_Variant_Child_Item_ID.HasValue) Then
                Me.m_Web_Variant_Child_Item_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Child_Item_ID")
            ElseIf Me.m_Web_Variant_Child_Item_ID.HasValue And Not Value.HasValue Then
                Me.m_Web_Variant_Child_Item_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Child_Item_ID")
            ElseIf Value.HasValue AndAlso Me.m_Web_Variant_Child_Item_ID.HasValue AndAlso Not Value.Equals(Me.m_Web_Variant_Child_Item_ID) Then
                Me.m_Web_Variant_Child_Item_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Child_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the string setter rules. Because the comparison is case-sensitive, a code that
    ''' differs only in letter case replaces the stored code.
    ''' </summary>
    Public Property Ref_Variant_Option2_Type_CD As String
        Get
            Return Me.m_Ref_Variant_Option2_Type_CD
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Variant_Option2_Type_CD) Then
                Me.m_Ref_Variant_Option2_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Option2_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Variant_Option2_Type_CD) And String.IsNullOrEmpty(Value) Then
                Me.m_Ref_Variant_Option2_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Option2_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Variant_Option2_Type_CD) AndAlso Not Value.Equals(Me.m_Ref_Variant_Option2_Type_CD) Then
                Me.m_Ref_Variant_Option2_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Option2_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the string setter pattern. Clearing the text to "" over "Red" stores "" and notifies
    ''' through the second branch.
    ''' </summary>
    Public Property Web_Variant_Option2_TX As String
        Get
            Return Me.m_Web_Variant_Option2_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Web_Variant_Option2_TX) Then
                Me.m_Web_Variant_Option2_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option2_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Web_Variant_Option2_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Web_Variant_Option2_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option2_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Web_Variant_Option2_TX) AndAlso Not Value.Equals(Me.m_Web_Variant_Option2_TX) Then
                Me.m_Web_Variant_Option2_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option2_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the string setter rules, the same as the Option2 type code.
    ''' </summary>
    Public Property Ref_Variant_Option3_Type_CD As String
        Get
            Return Me.m_Ref_Variant_Option3_Type_CD
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Variant_Option3_Type_CD) Then
                Me.m_Ref_Variant_Option3_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Option3_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Variant_Option3_Type_CD) And String.IsNullOrEmpty(Value) Then
                Me.m_Ref_Variant_Option3_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Option3_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Variant_Option3_Type_CD) AndAlso Not Value.Equals(Me.m_Ref_Variant_Option3_Type_CD) Then
                Me.m_Ref_Variant_Option3_Type_CD = Value
                MyBase.NotifyPropertyChanged("Ref_Variant_Option3_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the string setter pattern. "" over "" and Nothing over Nothing both fall through
    ''' every branch without storing or notifying.
    ''' </summary>
    Public Property Web_Variant_Option3_TX As String
        Get
            Return Me.m_Web_Variant_Option3_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Web_Variant_Option3_TX) Then
                Me.m_Web_Variant_Option3_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option3_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Web_Variant_Option3_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Web_Variant_Option3_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option3_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Web_Variant_Option3_TX) AndAlso Not Value.Equals(Me.m_Web_Variant_Option3_TX) Then
                Me.m_Web_Variant_Option3_TX = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Option3_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Decimal setter pattern. It is the last column in every field list, the order in which
    ''' LoadDataFromDto, GetDto and GetClone also copy the columns.
    ''' </summary>
    Public Property Web_Variant_Link_ID As Nullable(Of Decimal)
        Get
            If Not Me.m_Web_Variant_Link_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Web_Variant_Link_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value.HasValue And (Not Me.m_Web_Variant_Link_ID.HasValue) Then
                Me.m_Web_Variant_Link_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Link_ID")
            ElseIf Me.m_Web_Variant_Link_ID.HasValue And Not Value.HasValue Then
                Me.m_Web_Variant_Link_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Link_ID")
            ElseIf Value.HasValue AndAlso Me.m_Web_Variant_Link_ID.HasValue AndAlso Not Value.Equals(Me.m_Web_Variant_Link_ID) Then
                Me.m_Web_Variant_Link_ID = Value
                MyBase.NotifyPropertyChanged("Web_Variant_Link_ID")
            End If
        End Set
    End Property
#End Region
#Region " Original Properties "
    ''' <summary>
    ''' Snapshot set. BeginEdit writes it and CancelEdit reads it back; nothing else in the class
    ''' reads it, and no property exposes it.
    ''' </summary>
    Private m_OldWeb_Variant_ID As Nullable(Of Decimal) = Nothing
    Private m_OldWeb_Variant_Parent_Item_ID As Nullable(Of Decimal) = Nothing
    Private m_OldRef_Variant_Type_CD As String = Nothing
    Private m_OldWeb_Variant_Image_ID As Nullable(Of Decimal) = Nothing
    Private m_OldWeb_Variant_Option_TX As String = Nothing
    Private m_OldWeb_Variant_Order_NR As Nullable(Of Decimal) = Nothing
    Private m_OldCreat_DT As Nullable(Of DateTime) = Nothing
    Private m_OldCreat_BY As String = Nothing
    Private m_OldMod_DT As Nullable(Of DateTime) = Nothing
    Private m_OldMod_BY As String = Nothing
    Private m_OldActiv_YN As String = Nothing
    Private m_OldWeb_Variant_Child_Item_ID As Nullable(Of Decimal) = Nothing
    Private m_OldRef_Variant_Option2_Type_CD As String = Nothing
    Private m_OldWeb_Variant_Option2_TX As String = Nothing
    Private m_OldRef_Variant_Option3_Type_CD As String = Nothing
    Private m_OldWeb_Variant_Option3_TX As String = Nothing
    Private m_OldWeb_Variant_Link_ID As Nullable(Of Decimal) = Nothing
    ''' <summary>
    ''' Baseline set. Only AcceptChanges writes it, and the Original properties read it; it stays
    ''' Nothing until AcceptChanges is first called.
    ''' </summary>
    Private m_OrgWeb_Variant_ID As Nullable(Of Decimal) = Nothing
    Private m_OrgWeb_Variant_Parent_Item_ID As Nullable(Of Decimal) = Nothing
    Private m_OrgRef_Variant_Type_CD As String = Nothing
    Private m_OrgWeb_Variant_Image_ID As Nullable(Of Decimal) = Nothing
    Private m_OrgWeb_Variant_Option_TX As String = Nothing
    Private m_OrgWeb_Variant_Order_NR As Nullable(Of Decimal) = Nothing
    Private m_OrgCreat_DT As Nullable(Of DateTime) = Nothing
    Private m_OrgCreat_BY As String = Nothing
    Private m_OrgMod_DT As Nullable(Of DateTime) = Nothing
    Private m_OrgMod_BY As String = Nothing
    Private m_OrgActiv_YN As String = Nothing
    Private m_OrgWeb_Variant_Child_Item_ID As Nullable(Of Decimal) = Nothing
    Private m_OrgRef_Variant_Option2_Type_CD As String = Nothing
    Private m_OrgWeb_Variant_Option2_TX As String = Nothing
    Private m_OrgRef_Variant_Option3_Type_CD As String = Nothing
    Private m_OrgWeb_Variant_Option3_TX As String = Nothing
    Private m_OrgWeb_Variant_Link_ID As Nullable(Of Decimal) = Nothing

    ''' <summary>
    ''' Each Original property returns its baseline field directly. Comparing one with its current
    ''' property shows whether that column changed since the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalWeb_Variant_ID As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWeb_Variant_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Parent_Item_ID As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWeb_Variant_Parent_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Variant_Type_CD As String
        Get
            Return Me.m_OrgRef_Variant_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Image_ID As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWeb_Variant_Image_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Option_TX As String
        Get
            Return Me.m_OrgWeb_Variant_Option_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Order_NR As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWeb_Variant_Order_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Child_Item_ID As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWeb_Variant_Child_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Variant_Option2_Type_CD As String
        Get
            Return Me.m_OrgRef_Variant_Option2_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Option2_TX As String
        Get
            Return Me.m_OrgWeb_Variant_Option2_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Variant_Option3_Type_CD As String
        Get
            Return Me.m_OrgRef_Variant_Option3_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Option3_TX As String
        Get
            Return Me.m_OrgWeb_Variant_Option3_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Variant_Link_ID As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWeb_Variant_Link_ID
        End Get
    End Property

#End Region
#Region " PK Property "
    ''' <summary>
    ''' Overrides the base key property with the boxed Web_Variant_ID. The result is Nothing when
    ''' the ID has no value, otherwise a boxed Decimal.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Web_Variant_ID
        End Get
    End Property

#End Region
#Region " DTO Loading "
    ''' <summary>
    ''' Short form that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoWebVariants)
        Me.LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies every column through the property setters, so their rules apply. A column already
    ''' equal to the dto value is left untouched, and an empty string from the dto does not replace
    ''' Nothing. StartDataLoad and EndDataLoad bracket the copy. A Nothing dto throws at its first
    ''' member read, after StartDataLoad has already run.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoWebVariants, Accept As Boolean)
        MyBase.StartDataLoad()
        Me.m_Dto = dto
        ' Header fields are copied first. IsDeleted is taken from the dto, but the dto's insert
        ' and change flags are not read here.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Web_Variant_ID = dto.Web_Variant_ID
        Me.Web_Variant_Parent_Item_ID = dto.Web_Variant_Parent_Item_ID
        Me.Ref_Variant_Type_CD = dto.Ref_Variant_Type_CD
        Me.Web_Variant_Image_ID = dto.Web_Variant_Image_ID
        Me.Web_Variant_Option_TX = dto.Web_Variant_Option_TX
        Me.Web_Variant_Order_NR = dto.Web_Variant_Order_NR
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Web_Variant_Child_Item_ID = dto.Web_Variant_Child_Item_ID
        Me.Ref_Variant_Option2_Type_CD = dto.Ref_Variant_Option2_Type_CD
        Me.Web_Variant_Option2_TX = dto.Web_Variant_Option2_TX
        Me.Ref_Variant_Option3_Type_CD = dto.Ref_Variant_Option3_Type_CD
        Me.Web_Variant_Option3_TX = dto.Web_Variant_Option3_TX
        Me.Web_Variant_Link_ID = dto.Web_Variant_Link_ID
        MyBase.EndDataLoad()
        ' With Accept, the Org baseline becomes the loaded values, so the Original properties
        ' match the dto. Without it, the baseline keeps its earlier values and can differ from the
        ' loaded columns. Child loading runs after this step on both paths.
        If Accept Then
            Me.AcceptChanges()
        End If

        'Load Data in Child Objects
        LoadDataInChildDtos()
    End Sub
#End Region
#Region " DTO Extraction "
    ''' <summary>
    ''' Builds a new transfer object on every call and keeps it in m_Dto, replacing any dto that
    ''' LoadDataFromDto stored earlier.
    ''' </summary>
    Public Overloads Function GetDto() As dtoWebVariants
        Me.m_Dto = New dtoWebVariants

        'Populate the Header details of the Dto with those of the Base BO
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes priority over change. A new object that was also edited is sent with
        ' IsInserted True and HasChanges left at the dto's default. An object that is neither
        ' inserted nor changed sets neither flag.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If
        ' Columns are read through the getters, which return the stored values without changing
        ' them, so the dto receives exactly what the fields hold.
        Me.m_Dto.Web_Variant_ID = Web_Variant_ID
        Me.m_Dto.Web_Variant_Parent_Item_ID = Web_Variant_Parent_Item_ID
        Me.m_Dto.Ref_Variant_Type_CD = Ref_Variant_Type_CD
        Me.m_Dto.Web_Variant_Image_ID = Web_Variant_Image_ID
        Me.m_Dto.Web_Variant_Option_TX = Web_Variant_Option_TX
        Me.m_Dto.Web_Variant_Order_NR = Web_Variant_Order_NR
        Me.m_Dto.Creat_DT = Creat_DT
        Me.m_Dto.Creat_BY = Creat_BY
        Me.m_Dto.Mod_DT = Mod_DT
        Me.m_Dto.Mod_BY = Mod_BY
        Me.m_Dto.Activ_YN = Activ_YN
        Me.m_Dto.Web_Variant_Child_Item_ID = Web_Variant_Child_Item_ID
        Me.m_Dto.Ref_Variant_Option2_Type_CD = Ref_Variant_Option2_Type_CD
        Me.m_Dto.Web_Variant_Option2_TX = Web_Variant_Option2_TX
        Me.m_Dto.Ref_Variant_Option3_Type_CD = Ref_Variant_Option3_Type_CD
        Me.m_Dto.Web_Variant_Option3_TX = Web_Variant_Option3_TX
        Me.m_Dto.Web_Variant_Link_ID = Web_Variant_Link_ID

        ' Now do the child objects
        Me.GetChildDtos()
        ' m_Dto already points at this dto when GetChildDtos is called, and this same instance is
        ' returned.
        Return Me.m_Dto
    End Function
#End Region
#Region " Clone "
    ''' <summary>
    ''' Copies the seventeen columns into a new object built with the parameterless constructor and
    ''' gives it a new DtoGUID. IsDeleted, ParentList and the Old and Org sets are not copied.
    ''' Web_Variant_ID is copied, so the clone has the same PkId as its source.
    ''' </summary>
    Public Function GetClone() As WebVariants
        Dim Obj As New WebVariants
        Obj.DtoGUID = System.Guid.NewGuid()
        ' Copies go through the clone's setters. An empty string from the source is therefore not
        ' written over a clone field that holds Nothing, and a value equal to the clone's current
        ' one raises no notification.
        Obj.Web_Variant_ID = Me.Web_Variant_ID
        Obj.Web_Variant_Parent_Item_ID = Me.Web_Variant_Parent_Item_ID
        Obj.Ref_Variant_Type_CD = Me.Ref_Variant_Type_CD
        Obj.Web_Variant_Image_ID = Me.Web_Variant_Image_ID
        Obj.Web_Variant_Option_TX = Me.Web_Variant_Option_TX
        Obj.Web_Variant_Order_NR = Me.Web_Variant_Order_NR
        Obj.Creat_DT = Me.Creat_DT
        Obj.Creat_BY = Me.Creat_BY
        Obj.Mod_DT = Me.Mod_DT
        Obj.Mod_BY = Me.Mod_BY
        Obj.Activ_YN = Me.Activ_YN
        Obj.Web_Variant_Child_Item_ID = Me.Web_Variant_Child_Item_ID
        Obj.Ref_Variant_Option2_Type_CD = Me.Ref_Variant_Option2_Type_CD
        Obj.Web_Variant_Option2_TX = Me.Web_Variant_Option2_TX
        Obj.Ref_Variant_Option3_Type_CD = Me.Ref_Variant_Option3_Type_CD
        Obj.Web_Variant_Option3_TX = Me.Web_Variant_Option3_TX
        Obj.Web_Variant_Link_ID = Me.Web_Variant_Link_ID
        Return Obj
    End Function
#End Region
End Class
