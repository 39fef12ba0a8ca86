' Wraps one mix-and-match criteria detail row, covering its group, item, audit and descriptive
' text fields, as a bindable business object with edit, undo and change tracking. The field
' properties raise change notifications only when a value really changes, and Validate uses those
' property names to fill item details from an item lookup. BeginEdit and CancelEdit keep an undo
' snapshot in the Old fields, while AcceptChanges saves the Org baseline behind the Original
' properties. Data enters through LoadDataFromDto and leaves through GetDto, both going through
' the same setters and getters. Validate and CancelEdit both use the owning collection in
' m_ParentList.
Imports GalriVik

Public Class V_MixMatchCriteriaDtl
  Inherits BaseBizDataObject

#Region " Member Variables "

  ''' <summary>
  ''' Correlation key copied to and from the DTO, so a returned DTO can be matched to this object;
  ''' it takes no part in change tracking.
  ''' </summary>
  Private m_DtoGUID As Guid

  ''' <summary>
  ''' Holds the DTO most recently passed to LoadDataFromDto or built by GetDto; GetDto replaces it
  ''' on every call.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_MixMatchCriteriaDtl
  ''' <summary>
  ''' Current values: the property setters write these and raise notifications, and the
  ''' parameterized constructor writes them directly.
  ''' </summary>
  Private m_Mix_Match_Dtl_ID As Nullable(Of Decimal)
  Private m_Mix_Match_Group_ID As Nullable(Of Decimal)
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Mod_DT As Nullable(Of DateTime)
  Private m_Activ_YN As String
  Private m_Name_TX As String
  Private m_UPC_TX As String
  Private m_Style_TX As String
  Private m_Size_TX As String

  ' Original values
  Private m_OldMix_Match_Dtl_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Undo snapshot taken by BeginEdit and written back by CancelEdit; it is separate from the Org
  ''' baseline, so cancelling an edit leaves the Original properties as they were.
  ''' </summary>
  Private m_OldMix_Match_Group_ID As Nullable(Of Decimal)
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldCreat_BY As String
  Private m_OldCreat_DT As Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldMod_DT As Nullable(Of DateTime)
  Private m_OldActiv_YN As String
  Private m_OldName_TX As String
  Private m_OldUPC_TX As String
  Private m_OldStyle_TX As String
  Private m_OldSize_TX As String


  '"member variables for original values
  Private m_OrgMix_Match_Dtl_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Baseline set only by AcceptChanges and exposed read-only through the Original properties; it
  ''' stays Nothing until the first AcceptChanges.
  ''' </summary>
  Private m_OrgMix_Match_Group_ID As Nullable(Of Decimal)
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgCreat_BY As String
  Private m_OrgCreat_DT As Nullable(Of DateTime)
  Private m_OrgMod_BY As String
  Private m_OrgMod_DT As Nullable(Of DateTime)
  Private m_OrgActiv_YN As String
  Private m_OrgName_TX As String
  Private m_OrgUPC_TX As String
  Private m_OrgStyle_TX As String
  Private m_OrgSize_TX As String

#End Region

#Region " Foreign objects "

  ' parent list object
  Friend m_ParentList As V_MixMatchCriteriaDtlCollection
  ''' <summary>
  ''' Goes through the Activ_YN setter, so a notification is raised only when the current value is
  ''' not already "Y".
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    Me.Activ_YN = "Y"
  End Sub
  ''' <summary>
  ''' The base validation runs first, then prop selects at most one lookup; any other property name
  ''' does nothing more here.
  ''' </summary>
  Protected Overrides Sub Validate(ByVal prop As String)
    MyBase.Validate(prop)
    If prop = "Item_ID" Then
      ' The lookup needs ParentList to be set, because its DataManager builds the item query.
      If Me.Item_ID > 0 Then
        ' Example: setting Item_ID to 42 queries items whose Item_ID equals 42; if one is found,
        ' its UPC, name, style and size are copied onto this row.
        Dim itemColl As New V_ItemCollection(Me.ParentList.DataManager)
        itemColl.Query.SetWhere_Item_ID_Equals(Me.Item_ID)
        itemColl.LoadDataUsingQuery()
        ' If no item matches, the four text fields keep their previous values rather than being
        ' cleared.
        If itemColl.Count > 0 Then
          ' These assignments go through the setters, so each one raises a notification only when
          ' the value differs. The first match wins if several rows come back.
          Me.UPC_TX = itemColl(0).UPC_TX
          Me.Name_TX = itemColl(0).Name_TX
          Me.Style_TX = itemColl(0).Style_TX
          Me.Size_TX = itemColl(0).Size_TX
        End If
      End If
    ElseIf prop = "UPC_TX" Then
      ' This UPC lookup has no guard on the UPC value, so it runs for any UPC_TX validation,
      ' including an empty one.
      Dim itemColl As New V_ItemCollection(Me.ParentList.DataManager)
      itemColl.Query.SetWhere_UPC_TX_Equals(Me.UPC_TX)
      itemColl.LoadDataUsingQuery()
      If itemColl.Count > 0 Then
        ' This only moves Item_ID from the first matching item; the text fields are filled by the
        ' Item_ID branch whenever that name is validated.
        Me.Item_ID = itemColl(0).Item_ID
      End If
    End If
  End Sub

#End Region

#Region "Constructors "
  ''' <summary>
  ''' Used by GetClone and by callers creating a new row; LoadNew prepares the object as new before
  ''' any field is set.
  ''' </summary>
  Public Sub New()
    Me.LoadNew()
  End Sub

  ''' <summary>
  ''' Writes straight to the fields, so no notification or validation runs and LoadNew is not
  ''' called; the Original values stay Nothing until AcceptChanges.
  ''' </summary>
  Public Sub New(ByVal nMix_Match_Dtl_ID As Nullable(Of Decimal), ByVal nMix_Match_Group_ID As Nullable(Of Decimal), ByVal nItem_ID As Nullable(Of Decimal), ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nActiv_YN As String, ByVal nName_TX As String, ByVal nUPC_TX As String, ByVal nStyle_TX As String, ByVal nSize_TX As String)
    m_Mix_Match_Dtl_ID = nMix_Match_Dtl_ID
    m_Mix_Match_Group_ID = nMix_Match_Group_ID
    m_Item_ID = nItem_ID
    m_Creat_BY = nCreat_BY
    m_Creat_DT = nCreat_DT
    m_Mod_BY = nMod_BY
    m_Mod_DT = nMod_DT
    m_Activ_YN = nActiv_YN
    m_Name_TX = nName_TX
    m_UPC_TX = nUPC_TX
    m_Style_TX = nStyle_TX
    m_Size_TX = nSize_TX
  End Sub

#End Region

#Region " Public Properties "
  ''' <summary>
  ''' Same reference as the Friend field m_ParentList, which Validate and CancelEdit read.
  ''' </summary>
  Public Property ParentList() As V_MixMatchCriteriaDtlCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As V_MixMatchCriteriaDtlCollection)
      m_ParentList = Value
    End Set
  End Property

#End Region ' Public Properties

#Region " Base Overrides "

  ''' <summary>
  ''' This sets the original values to be equal to the current values.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgMix_Match_Dtl_ID = m_Mix_Match_Dtl_ID
    m_OrgMix_Match_Group_ID = m_Mix_Match_Group_ID
    m_OrgItem_ID = m_Item_ID
    m_OrgCreat_BY = m_Creat_BY
    m_OrgCreat_DT = m_Creat_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgActiv_YN = m_Activ_YN
    m_OrgName_TX = m_Name_TX
    m_OrgUPC_TX = m_UPC_TX
    m_OrgStyle_TX = m_Style_TX
    m_OrgSize_TX = m_Size_TX


    ' The Org fields are copied before the base call, so they already hold the accepted values
    ' once the base accepts.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Used to mark the beginning of an edit to the object
  ''' </summary>
  Public Overrides Sub BeginEdit()
    ' Nested BeginEdit calls keep the first snapshot, so a later CancelEdit restores the values
    ' from before the outermost edit.
    If Not m_Editing Then

      ' Save current values
      m_OldMix_Match_Dtl_ID = m_Mix_Match_Dtl_ID
      m_OldMix_Match_Group_ID = m_Mix_Match_Group_ID
      m_OldItem_ID = m_Item_ID
      m_OldCreat_BY = m_Creat_BY
      m_OldCreat_DT = m_Creat_DT
      m_OldMod_BY = m_Mod_BY
      m_OldMod_DT = m_Mod_DT
      m_OldActiv_YN = m_Activ_YN
      m_OldName_TX = m_Name_TX
      m_OldUPC_TX = m_UPC_TX
      m_OldStyle_TX = m_Style_TX
      m_OldSize_TX = m_Size_TX

    End If
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Cancels the current edit process, restoring original values.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    ' With no edit in progress the fields are left alone, but the removal of a new object below
    ' still runs.
    If m_Editing Then
      ' restore original values
      m_Mix_Match_Dtl_ID = m_OldMix_Match_Dtl_ID
      m_Mix_Match_Group_ID = m_OldMix_Match_Group_ID
      m_Item_ID = m_OldItem_ID
      m_Creat_BY = m_OldCreat_BY
      m_Creat_DT = m_OldCreat_DT
      m_Mod_BY = m_OldMod_BY
      m_Mod_DT = m_OldMod_DT
      m_Activ_YN = m_OldActiv_YN
      m_Name_TX = m_OldName_TX
      m_UPC_TX = m_OldUPC_TX
      m_Style_TX = m_OldStyle_TX
      m_Size_TX = m_OldSize_TX

    End If
    ' A new object that is cancelled is also taken out of its owning collection, so a row added
    ' and then abandoned does not stay in the list.
    If m_NewObject And Not m_ParentList Is Nothing Then
      ' Remove this object from its parent
      m_ParentList.Remove(Me)
    End If
    m_Editing = False
  End Sub

#End Region ' Base Overrides

#Region " Public Properties "

  ''' <summary>
  ''' Gets or sets the GUID for the Dto object that it transmits data to and from.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return Me.m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      Me.m_DtoGUID = Value
    End Set
  End Property

#Region " Field Properties "

  Public Property Mix_Match_Dtl_ID() As Nullable(Of Decimal)
    Get
      ' Returns the stored nullable as is: Nothing when unset, otherwise the same value.
      If m_Mix_Match_Dtl_ID Is Nothing Then
        Return Nothing
      Else
        Return CType(m_Mix_Match_Dtl_ID, Decimal)
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' The three branches cover Nothing to value, value to Nothing, and value to a different
      ' value. For example, 5 to 5 matches none, so nothing is written or raised, while Nothing to
      ' 5 takes the first branch.
      If Value IsNot Nothing And m_Mix_Match_Dtl_ID Is Nothing Then
        m_Mix_Match_Dtl_ID = Value
        NotifyPropertyChanged("Mix_Match_Dtl_ID")
      ElseIf m_Mix_Match_Dtl_ID IsNot Nothing And Value Is Nothing Then
        m_Mix_Match_Dtl_ID = Value
        NotifyPropertyChanged("Mix_Match_Dtl_ID")
      ElseIf Value IsNot Nothing AndAlso m_Mix_Match_Dtl_ID IsNot Nothing AndAlso Not Value.Equals(m_Mix_Match_Dtl_ID) Then
        m_Mix_Match_Dtl_ID = Value
        NotifyPropertyChanged("Mix_Match_Dtl_ID")
      End If
    End Set
  End Property

  Public Property Mix_Match_Group_ID() As Nullable(Of Decimal)
    Get
      If m_Mix_Match_Group_ID Is Nothing Then
        Return Nothing
      Else
        Return CType(m_Mix_Match_Group_ID, Decimal)
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' Same rule as Mix_Match_Dtl_ID: it is written and notified only when the value actually
      ' changes, including to or from Nothing.
      If Value IsNot Nothing And m_Mix_Match_Group_ID Is Nothing Then
        m_Mix_Match_Group_ID = Value
        NotifyPropertyChanged("Mix_Match_Group_ID")
      ElseIf m_Mix_Match_Group_ID IsNot Nothing And Value Is Nothing Then
        m_Mix_Match_Group_ID = Value
        NotifyPropertyChanged("Mix_Match_Group_ID")
      ElseIf Value IsNot Nothing AndAlso m_Mix_Match_Group_ID IsNot Nothing AndAlso Not Value.Equals(m_Mix_Match_Group_ID) Then
        m_Mix_Match_Group_ID = Value
        NotifyPropertyChanged("Mix_Match_Group_ID")
      End If
    End Set
  End Property

  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      If m_Item_ID Is Nothing Then
        Return Nothing
      Else
        Return CType(m_Item_ID, Decimal)
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' Validate's Item_ID branch matches on this same literal name, so that name and this one
      ' must stay identical.
      If Value IsNot Nothing And m_Item_ID Is Nothing Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf Value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Not Value.Equals(m_Item_ID) Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      ' A null string and an empty string count as equal here. For example, changing "" to Nothing
      ' matches no branch, so the field keeps "" and no notification is raised; "A" to "" takes
      ' the second branch.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      If m_Creat_DT Is Nothing Then
        Return Nothing
      Else
        Return CType(m_Creat_DT, DateTime)
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      ' Dates use the nullable rule of the numeric fields. Two equal DateTime values do not
      ' trigger a notification.
      If Value IsNot Nothing And m_Creat_DT Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT IsNot Nothing And Value Is Nothing Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not Value.Equals(m_Creat_DT) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      ' Same string rule as Creat_BY: it is notified only on a real change, and null and empty
      ' count as equal.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      If m_Mod_DT Is Nothing Then
        Return Nothing
      Else
        Return CType(m_Mod_DT, DateTime)
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      If Value IsNot Nothing And m_Mod_DT Is Nothing Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT IsNot Nothing And Value Is Nothing Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      ' LoadDefaults reaches this setter with "Y"; it notifies when the field is null, empty or
      ' holds a different value.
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

  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal Value As String)
      ' Validate's Item_ID branch assigns the item name through this setter.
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

  Public Property UPC_TX() As String
    Get
      Return m_UPC_TX
    End Get
    Set(ByVal Value As String)
      ' Validate's UPC_TX branch matches on this same literal name. Value.Equals is an exact,
      ' case-sensitive comparison, so "abc" to "ABC" counts as a change.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX) Then
        m_UPC_TX = Value
        NotifyPropertyChanged("UPC_TX")
      End If
    End Set
  End Property

  Public Property Style_TX() As String
    Get
      Return m_Style_TX
    End Get
    Set(ByVal Value As String)
      ' Filled from the matched item by Validate, with the same null-equals-empty rule.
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

  Public Property Size_TX() As String
    Get
      Return m_Size_TX
    End Get
    Set(ByVal Value As String)
      ' Filled from the matched item by Validate, with the same null-equals-empty rule.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      End If
    End Set
  End Property


  ' Original properties
  Public ReadOnly Property OriginalMix_Match_Dtl_ID() As Nullable(Of Decimal)
    Get
      ' Reports the value as of the last AcceptChanges; it is not affected by BeginEdit or
      ' CancelEdit.
      Return m_OrgMix_Match_Dtl_ID
    End Get
  End Property 'OriginalMix_Match_Dtl_ID

  ''' <summary>
  ''' Comparing this with Mix_Match_Group_ID shows whether the group was changed since the last
  ''' AcceptChanges.
  ''' </summary>
  Public ReadOnly Property OriginalMix_Match_Group_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgMix_Match_Group_ID
    End Get
  End Property 'OriginalMix_Match_Group_ID

  ''' <summary>
  ''' Item_ID at the last AcceptChanges; Validate can change the current value without changing this
  ''' one.
  ''' </summary>
  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property 'OriginalItem_ID

  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property 'OriginalCreat_BY

  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property 'OriginalCreat_DT

  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property 'OriginalMod_BY

  Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgMod_DT
    End Get
  End Property 'OriginalMod_DT

  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property 'OriginalActiv_YN

  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return m_OrgName_TX
    End Get
  End Property 'OriginalName_TX

  Public ReadOnly Property OriginalUPC_TX() As String
    Get
      Return m_OrgUPC_TX
    End Get
  End Property 'OriginalUPC_TX

  Public ReadOnly Property OriginalStyle_TX() As String
    Get
      Return m_OrgStyle_TX
    End Get
  End Property 'OriginalStyle_TX

  Public ReadOnly Property OriginalSize_TX() As String
    Get
      Return m_OrgSize_TX
    End Get
  End Property 'OriginalSize_TX

#End Region

  ' Expose Mix_Match_Dtl_ID as the PkId property
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' The primary key, boxed as Object; it is Nothing when Mix_Match_Dtl_ID is unset.
      Return Mix_Match_Dtl_ID
    End Get
  End Property

#End Region ' Public Properties 

#Region " Data transfer "

  '' <summary>
  ' Loads this object's data from a DTO, loads any custom child object data, and marks this object
  ' as not changed
  ' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_MixMatchCriteriaDtl)
    'Load it, and accept it
    LoadDataFromDto(dto, True)
  End Sub

  '' <summary>
  ' Loads this object's data from a DTO, loads any custom child object data, and 
  ' potentially marks this object as unchanged
  ' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_MixMatchCriteriaDtl, ByVal Accept As Boolean)
    ' All assignments up to EndDataLoad are bracketed by StartDataLoad and EndDataLoad.
    StartDataLoad()
    m_Dto = dto

    ' Copy data to the local fields
    ' Set the genereated Id and DTO id
    Me.DtoGUID = dto.DtoGUID
    ' IsDeleted and DtoGUID come across before the field values.
    Me.IsDeleted = dto.IsDeleted
    ' Values go through the setters, so a Nothing in the DTO clears a field that held a value, and
    ' an empty string does not replace a null one.
    Mix_Match_Dtl_ID = dto.Mix_Match_Dtl_ID
    Mix_Match_Group_ID = dto.Mix_Match_Group_ID
    Item_ID = dto.Item_ID
    Creat_BY = dto.Creat_BY
    Creat_DT = dto.Creat_DT
    Mod_BY = dto.Mod_BY
    Mod_DT = dto.Mod_DT
    Activ_YN = dto.Activ_YN
    Name_TX = dto.Name_TX
    UPC_TX = dto.UPC_TX
    Style_TX = dto.Style_TX
    Size_TX = dto.Size_TX
    EndDataLoad()
    ' Acceptance comes after EndDataLoad, so the Org baseline takes the values just loaded. The
    ' single-argument overload always passes True.
    If Accept Then
      Me.AcceptChanges()
    End If

    ' Child data loads last, after acceptance has run when it was requested.
    LoadDataInChildDtos()


  End Sub 'LoadDataFromDto

  '' <summary>
  ' returns a DTO object loaded with this object's data
  ' </summary>
  Public Function GetDto() As PosCommon.dtoV_MixMatchCriteriaDtl
    ' A new DTO is built on every call, replacing whatever m_Dto held before.
    m_Dto = New PosCommon.dtoV_MixMatchCriteriaDtl
    ' Set the genereated Id and DTO id
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' IsInserted takes priority: an inserted object sends only IsInserted as True, and HasChanges
    ' is set only for an existing object that has changed.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    ' The values are read through the getters, so nullable fields keep Nothing.
    m_Dto.Mix_Match_Dtl_ID = Me.Mix_Match_Dtl_ID
    m_Dto.Mix_Match_Group_ID = Me.Mix_Match_Group_ID
    m_Dto.Item_ID = Me.Item_ID
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Activ_YN = Me.Activ_YN
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.UPC_TX = Me.UPC_TX
    m_Dto.Style_TX = Me.Style_TX
    m_Dto.Size_TX = Me.Size_TX


    ' get the child data
    GetChildDtos()
    Return m_Dto
  End Function 'GetDto

  ''' <summary>
  ''' Copies only the current field values through the setters; Item_ID and UPC_TX are written to
  ''' their fields, so no item lookup runs through the clone's unset parent list. DtoGUID,
  ''' ParentList, IsDeleted and the Original values are not carried over, and the clone starts from
  ''' the LoadNew call in the parameterless constructor.
  ''' </summary>
  Public Function GetClone() As PosBeData.V_MixMatchCriteriaDtl
    Dim newbie As PosBeData.V_MixMatchCriteriaDtl
    newbie = New PosBeData.V_MixMatchCriteriaDtl
    ' The key is copied too, so the clone reports the same PkId as the source.
    newbie.Mix_Match_Dtl_ID = Me.Mix_Match_Dtl_ID
    newbie.Mix_Match_Group_ID = Me.Mix_Match_Group_ID
    newbie.m_Item_ID = Me.Item_ID
    newbie.Creat_BY = Me.Creat_BY
    newbie.Creat_DT = Me.Creat_DT
    newbie.Mod_BY = Me.Mod_BY
    newbie.Mod_DT = Me.Mod_DT
    newbie.Activ_YN = Me.Activ_YN
    newbie.Name_TX = Me.Name_TX
    newbie.m_UPC_TX = Me.UPC_TX
    newbie.Style_TX = Me.Style_TX
    newbie.Size_TX = Me.Size_TX
    ' The clone has no ParentList, so calling Validate on it would have no DataManager for the
    ' item lookups.
    Return newbie
  End Function

#End Region ' Data transfer

End Class 'V_MixMatchCriteriaDtl
