' Represents one scale batch record as a business object with thirteen column values, each kept in
' three copies: the current value, an edit snapshot ("Old") taken by BeginEdit, and an accepted
' value ("Org") set by AcceptChanges and exposed through the Original properties. Values arrive
' through the field constructor or LoadDataFromDto and leave through GetDto, which builds a fresh
' dtoScaleBatch each call; GetClone copies them into a new instance. Each setter raises
' NotifyPropertyChanged only when the value really changes. ParentList ties the object to its
' collection so CancelEdit can remove a new item from it.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports PosCommon

Public Class ScaleBatch
  Inherits GalriVik.BaseBizDataObject
  ''' <summary>
  ''' Backing flag for IsPriceBatch; it is not part of the Old/Org snapshots and is not copied by
  ''' GetDto or GetClone, so it lives only on this instance.
  ''' </summary>
  Dim _IsPriceBatch As Boolean
  ''' <summary>
  ''' Assigns through the property setters rather than the fields, so each value raises a change
  ''' notification when the field was empty or held something different.
  ''' </summary>
  Public Overrides Sub LoadDefaults()
     Activ_YN = "Y"
     Ref_Batch_Status_CD = "OPEN"
   End Sub

  Public Property IsPriceBatch() As Boolean
    Get
      Return _IsPriceBatch
    End Get
    Set
      _IsPriceBatch = value
    End Set
  End Property


  ''' <summary>
  ''' IsPriceBatch is set before the inherited LoadNew runs, so the flag already reads False during
  ''' that call.
  ''' </summary>
  Public Sub New()
    IsPriceBatch = False
    LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the backing fields directly, bypassing the setters: no change notifications fire,
  ''' LoadNew is not called, and the Original values stay Nothing until AcceptChanges is called.
  ''' </summary>
  Public Sub New( _
      ByVal nScale_Batch_ID As System.Nullable(Of Decimal), _
      ByVal nScale_Location_ID As System.Nullable(Of Decimal), _
      ByVal nName_TX As String, _
      ByVal nCreat_DT As System.Nullable(Of DateTime), _
      ByVal nCreat_BY As String, _
      ByVal nMod_DT As System.Nullable(Of DateTime), _
      ByVal nMod_BY As String, _
      ByVal nActiv_YN As String, _
      ByVal nLog_TX As String, _
      ByVal nRef_Batch_Status_CD As String, _
      ByVal nScale_Batch_DT As System.Nullable(Of DateTime), _
      ByVal nPrice_Change_CD As String, _
      ByVal nScale_ID As System.Nullable(Of Decimal))
    IsPriceBatch = False
    m_Scale_Batch_ID = nScale_Batch_ID
    m_Scale_Location_ID = nScale_Location_ID
    m_Name_TX = nName_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Log_TX = nLog_TX
    m_Ref_Batch_Status_CD = nRef_Batch_Status_CD
    m_Scale_Batch_DT = nScale_Batch_DT
    m_Price_Change_CD = nPrice_Change_CD
    m_Scale_ID = nScale_ID
  End Sub

  
  ''' <summary>
  ''' Friend, so code in the same assembly can attach the object to its collection without the
  ''' property; CancelEdit reads it to remove an uncommitted new item.
  ''' </summary>
  Friend m_ParentList As ScaleBatchCollection
  Public Property ParentList() As ScaleBatchCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As ScaleBatchCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Copies every current value into the Org fields before the base call, so the Original
  ''' properties report the state as of this moment. For example, after Name_TX changes from "A" to
  ''' "B" and AcceptChanges runs, OriginalName_TX reads "B".
  ''' </summary>
  Public Overrides Sub AcceptChanges()

    m_OrgScale_Batch_ID = m_Scale_Batch_ID
    m_OrgScale_Location_ID = m_Scale_Location_ID
    m_OrgName_TX = m_Name_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgLog_TX = m_Log_TX
    m_OrgRef_Batch_Status_CD = m_Ref_Batch_Status_CD
    m_OrgScale_Batch_DT = m_Scale_Batch_DT
    m_OrgPrice_Change_CD = m_Price_Change_CD
    m_OrgScale_ID = m_Scale_ID

    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' The snapshot is taken only when no edit is in progress, so a second BeginEdit before
  ''' CancelEdit does not overwrite it; CancelEdit then returns to the state before the first
  ''' BeginEdit.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldScale_Batch_ID = m_Scale_Batch_ID
      m_OldScale_Location_ID = m_Scale_Location_ID
      m_OldName_TX = m_Name_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldLog_TX = m_Log_TX
      m_OldRef_Batch_Status_CD = m_Ref_Batch_Status_CD
      m_OldScale_Batch_DT = m_Scale_Batch_DT
      m_OldPrice_Change_CD = m_Price_Change_CD
      m_OldScale_ID = m_Scale_ID
    End If

    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the snapshot straight into the fields, so no change notifications fire for the
  ''' restored values.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Scale_Batch_ID = m_OldScale_Batch_ID
      m_Scale_Location_ID = m_OldScale_Location_ID
      m_Name_TX = m_OldName_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Log_TX = m_OldLog_TX
      m_Ref_Batch_Status_CD = m_OldRef_Batch_Status_CD
      m_Scale_Batch_DT = m_OldScale_Batch_DT
      m_Price_Change_CD = m_OldPrice_Change_CD
      m_Scale_ID = m_OldScale_ID
    End If
    ' This check sits outside the m_Editing block, so a new object with a parent list is removed
    ' from it on any CancelEdit, even without a prior BeginEdit. And evaluates both operands here.
    If m_NewObject And m_ParentList IsNot Nothing Then
      m_ParentList.Remove(Me)
     End If

    ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
    m_Editing = False

  End Sub

  ''' <summary>
  ''' Identifier carried between this object and its dto; LoadDataFromDto takes it from the dto,
  ''' GetDto writes it back, and GetClone gives the copy a new Guid distinct from the source's.
  ''' </summary>
  Private m_DtoGUID As Guid
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' Holds the dto last loaded or built; GetDto replaces it on every call.
  ''' </summary>
  Private m_Dto As dtoScaleBatch
  Private m_Scale_Batch_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' The getter returns Nothing when the field has no value and the value otherwise, which gives
  ''' the same result as returning the field itself.
  ''' </summary>
  Public Property Scale_Batch_ID() As System.Nullable(Of Decimal)
    Get
      If Not (m_Scale_Batch_ID.HasValue = True) Then
        Return Nothing
      Else
        Return CType(m_Scale_Batch_ID.Value, System.Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      ' Three branches cover the change cases: empty to value, value to empty, and two different
      ' values. Setting the same value, or Nothing over Nothing, changes nothing and raises no
      ' notification. Example: 5 to 5 is silent, 5 to 7 notifies.
      If Value.HasValue And Not m_Scale_Batch_ID.HasValue Then
        m_Scale_Batch_ID = Value
        NotifyPropertyChanged("Scale_Batch_ID")
      ElseIf (Not Value.HasValue) And m_Scale_Batch_ID.HasValue Then
        m_Scale_Batch_ID = Value
        NotifyPropertyChanged("Scale_Batch_ID")
      ElseIf Value.HasValue AndAlso m_Scale_Batch_ID.HasValue AndAlso Not Value.Equals(m_Scale_Batch_ID) Then
        m_Scale_Batch_ID = Value
        NotifyPropertyChanged("Scale_Batch_ID")
      End If
    End Set
  End Property

  Private m_Scale_Location_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Same getter and change-detection pattern as Scale_Batch_ID.
  ''' </summary>
  Public Property Scale_Location_ID() As System.Nullable(Of Decimal)
    Get
      If Not (m_Scale_Location_ID.HasValue = True) Then
        Return Nothing
      Else
        Return CType(m_Scale_Location_ID.Value, System.Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Scale_Location_ID.HasValue Then
        m_Scale_Location_ID = Value
        NotifyPropertyChanged("Scale_Location_ID")
      ElseIf (Not Value.HasValue) And m_Scale_Location_ID.HasValue Then
        m_Scale_Location_ID = Value
        NotifyPropertyChanged("Scale_Location_ID")
      ElseIf Value.HasValue AndAlso m_Scale_Location_ID.HasValue AndAlso Not Value.Equals(m_Scale_Location_ID) Then
        m_Scale_Location_ID = Value
        NotifyPropertyChanged("Scale_Location_ID")
      End If
    End Set
  End Property

  Private m_Name_TX As String
  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal Value As String)
      ' Nothing and "" count as the same empty state: setting "" over Nothing matches no branch
      ' and leaves the field Nothing. The comparison is ordinal and case-sensitive, so "abc" to
      ' "ABC" notifies.
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf String.IsNullOrEmpty(Value) And (Not String.IsNullOrEmpty(m_Name_TX)) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not Value.Equals(m_Name_TX)) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  Private m_Creat_DT As System.Nullable(Of DateTime)
  ''' <summary>
  ''' Same nullable pattern as Scale_Batch_ID. DateTime equality compares ticks only, so two values
  ''' with equal ticks but different Kind raise no notification.
  ''' </summary>
  Public Property Creat_DT() As System.Nullable(Of DateTime)
    Get
      If Not (m_Creat_DT.HasValue = True) Then
        Return Nothing
      Else
        Return CType(m_Creat_DT.Value, System.Nullable(Of DateTime))
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of DateTime))
      If Value.HasValue And Not m_Creat_DT.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (Not Value.HasValue) And m_Creat_DT.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  Private m_Creat_BY As String
  ''' <summary>
  ''' Same string rule as Name_TX: empty and Nothing are interchangeable, and any other difference
  ''' notifies.
  ''' </summary>
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf String.IsNullOrEmpty(Value) And (Not String.IsNullOrEmpty(m_Creat_BY)) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not Value.Equals(m_Creat_BY)) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  Private m_Mod_DT As System.Nullable(Of DateTime)
  ''' <summary>
  ''' Same nullable DateTime pattern as Creat_DT.
  ''' </summary>
  Public Property Mod_DT() As System.Nullable(Of DateTime)
    Get
      If Not (m_Mod_DT.HasValue = True) Then
        Return Nothing
      Else
        Return CType(m_Mod_DT.Value, System.Nullable(Of DateTime))
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of DateTime))
      If Value.HasValue And Not m_Mod_DT.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (Not Value.HasValue) And m_Mod_DT.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  Private m_Mod_BY As String
  ''' <summary>
  ''' Same string change-detection rule as Name_TX.
  ''' </summary>
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf String.IsNullOrEmpty(Value) And (Not String.IsNullOrEmpty(m_Mod_BY)) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not Value.Equals(m_Mod_BY)) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  Private m_Activ_YN As String
  ''' <summary>
  ''' LoadDefaults sets this to "Y" through this setter; the same empty/Nothing and case-sensitive
  ''' rules apply.
  ''' </summary>
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf String.IsNullOrEmpty(Value) And (Not String.IsNullOrEmpty(m_Activ_YN)) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not Value.Equals(m_Activ_YN)) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  Private m_Log_TX As String
  ''' <summary>
  ''' Same string change-detection rule as Name_TX.
  ''' </summary>
  Public Property Log_TX() As String
    Get
      Return m_Log_TX
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Log_TX) Then
        m_Log_TX = Value
        NotifyPropertyChanged("Log_TX")
      ElseIf String.IsNullOrEmpty(Value) And (Not String.IsNullOrEmpty(m_Log_TX)) Then
        m_Log_TX = Value
        NotifyPropertyChanged("Log_TX")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Log_TX)) AndAlso (Not Value.Equals(m_Log_TX)) Then
        m_Log_TX = Value
        NotifyPropertyChanged("Log_TX")
      End If
    End Set
  End Property

  Private m_Ref_Batch_Status_CD As String
  ''' <summary>
  ''' LoadDefaults sets this to "OPEN" through this setter; an empty value from a dto only clears it
  ''' when it currently holds text.
  ''' </summary>
  Public Property Ref_Batch_Status_CD() As String
    Get
      Return m_Ref_Batch_Status_CD
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Batch_Status_CD) Then
        m_Ref_Batch_Status_CD = Value
        NotifyPropertyChanged("Ref_Batch_Status_CD")
      ElseIf String.IsNullOrEmpty(Value) And (Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD)) Then
        m_Ref_Batch_Status_CD = Value
        NotifyPropertyChanged("Ref_Batch_Status_CD")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD)) AndAlso (Not Value.Equals(m_Ref_Batch_Status_CD)) Then
        m_Ref_Batch_Status_CD = Value
        NotifyPropertyChanged("Ref_Batch_Status_CD")
      End If
    End Set
  End Property

  Private m_Scale_Batch_DT As System.Nullable(Of DateTime)
  ''' <summary>
  ''' Same nullable DateTime pattern as Creat_DT.
  ''' </summary>
  Public Property Scale_Batch_DT() As System.Nullable(Of DateTime)
    Get
      If Not (m_Scale_Batch_DT.HasValue = True) Then
        Return Nothing
      Else
        Return CType(m_Scale_Batch_DT.Value, System.Nullable(Of DateTime))
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of DateTime))
      If Value.HasValue And Not m_Scale_Batch_DT.HasValue Then
        m_Scale_Batch_DT = Value
        NotifyPropertyChanged("Scale_Batch_DT")
      ElseIf (Not Value.HasValue) And m_Scale_Batch_DT.HasValue Then
        m_Scale_Batch_DT = Value
        NotifyPropertyChanged("Scale_Batch_DT")
      ElseIf Value.HasValue AndAlso m_Scale_Batch_DT.HasValue AndAlso Not Value.Equals(m_Scale_Batch_DT) Then
        m_Scale_Batch_DT = Value
        NotifyPropertyChanged("Scale_Batch_DT")
      End If
    End Set
  End Property

  Private m_Price_Change_CD As String
  ''' <summary>
  ''' Same string change-detection rule as Name_TX.
  ''' </summary>
  Public Property Price_Change_CD() As String
    Get
      Return m_Price_Change_CD
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Price_Change_CD) Then
        m_Price_Change_CD = Value
        NotifyPropertyChanged("Price_Change_CD")
      ElseIf String.IsNullOrEmpty(Value) And (Not String.IsNullOrEmpty(m_Price_Change_CD)) Then
        m_Price_Change_CD = Value
        NotifyPropertyChanged("Price_Change_CD")
      ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Price_Change_CD)) AndAlso (Not Value.Equals(m_Price_Change_CD)) Then
        m_Price_Change_CD = Value
        NotifyPropertyChanged("Price_Change_CD")
      End If
    End Set
  End Property

  Private m_Scale_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Same nullable Decimal pattern as Scale_Batch_ID.
  ''' </summary>
  Public Property Scale_ID() As System.Nullable(Of Decimal)
    Get
      If Not (m_Scale_ID.HasValue = True) Then
        Return Nothing
      Else
        Return CType(m_Scale_ID.Value, System.Nullable(Of Decimal))
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Scale_ID.HasValue Then
        m_Scale_ID = Value
        NotifyPropertyChanged("Scale_ID")
      ElseIf (Not Value.HasValue) And m_Scale_ID.HasValue Then
        m_Scale_ID = Value
        NotifyPropertyChanged("Scale_ID")
      ElseIf Value.HasValue AndAlso m_Scale_ID.HasValue AndAlso Not Value.Equals(m_Scale_ID) Then
        m_Scale_ID = Value
        NotifyPropertyChanged("Scale_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Edit snapshot written only by BeginEdit and read only by CancelEdit; it is not exposed and not
  ''' reset after CancelEdit.
  ''' </summary>
  Private m_OldScale_Batch_ID As System.Nullable(Of Decimal)
  Private m_OldScale_Location_ID As System.Nullable(Of Decimal)
  Private m_OldName_TX As String
  Private m_OldCreat_DT As System.Nullable(Of DateTime)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As System.Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String
  Private m_OldLog_TX As String
  Private m_OldRef_Batch_Status_CD As String
  Private m_OldScale_Batch_DT As System.Nullable(Of DateTime)
  Private m_OldPrice_Change_CD As String
  Private m_OldScale_ID As System.Nullable(Of Decimal)

  ''' <summary>
  ''' Accepted values written only by AcceptChanges; each stays Nothing until AcceptChanges first
  ''' runs, for example after the field constructor.
  ''' </summary>
  Private m_OrgScale_Batch_ID As System.Nullable(Of Decimal)
  Public ReadOnly Property OriginalScale_Batch_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgScale_Batch_ID
    End Get
  End Property

  Private m_OrgScale_Location_ID As System.Nullable(Of Decimal)
  Public ReadOnly Property OriginalScale_Location_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgScale_Location_ID
    End Get
  End Property

  Private m_OrgName_TX As String
  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return m_OrgName_TX
    End Get
  End Property

  Private m_OrgCreat_DT As System.Nullable(Of DateTime)
  Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Private m_OrgCreat_BY As String
  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Private m_OrgMod_DT As System.Nullable(Of DateTime)
  Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
    Get
      Return m_OrgMod_DT
    End Get
  End Property

  Private m_OrgMod_BY As String
  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

  Private m_OrgActiv_YN As String
  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property

  Private m_OrgLog_TX As String
  Public ReadOnly Property OriginalLog_TX() As String
    Get
      Return m_OrgLog_TX
    End Get
  End Property

  Private m_OrgRef_Batch_Status_CD As String
  Public ReadOnly Property OriginalRef_Batch_Status_CD() As String
    Get
      Return m_OrgRef_Batch_Status_CD
    End Get
  End Property

  Private m_OrgScale_Batch_DT As System.Nullable(Of DateTime)
  Public ReadOnly Property OriginalScale_Batch_DT() As System.Nullable(Of DateTime)
    Get
      Return m_OrgScale_Batch_DT
    End Get
  End Property

  Private m_OrgPrice_Change_CD As String
  Public ReadOnly Property OriginalPrice_Change_CD() As String
    Get
      Return m_OrgPrice_Change_CD
    End Get
  End Property

  Private m_OrgScale_ID As System.Nullable(Of Decimal)
  Public ReadOnly Property OriginalScale_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgScale_ID
    End Get
  End Property

  ''' <summary>
  ''' Boxes Scale_Batch_ID; when the id has no value, the boxed result is Nothing.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Scale_Batch_ID
    End Get
  End Property

  ''' <summary>
  ''' Accepts the loaded values, so afterwards the Original properties equal the dto's values.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoScaleBatch)

    LoadDataFromDto(dto, True)

  End Sub

 
  ''' <summary>
  ''' The property setters run between StartDataLoad and EndDataLoad, so their notifications fire
  ''' inside that bracket. With Accept False the Original values keep whatever they held before the
  ''' load. The setters' rules apply to dto values too: a "" from the dto over a Nothing field
  ''' leaves it Nothing.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoScaleBatch, ByVal Accept As Boolean)

    StartDataLoad()
    ' The dto is stored before the fields are copied, and child dtos are loaded at the end
    ' regardless of Accept.
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Scale_Batch_ID = dto.Scale_Batch_ID
    Scale_Location_ID = dto.Scale_Location_ID
    Name_TX = dto.Name_TX
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    Log_TX = dto.Log_TX
    Ref_Batch_Status_CD = dto.Ref_Batch_Status_CD
    Scale_Batch_DT = dto.Scale_Batch_DT
    Price_Change_CD = dto.Price_Change_CD
    Scale_ID = dto.Scale_ID
    EndDataLoad()
    If Accept Then
      AcceptChanges()
    End If

      LoadDataInChildDtos()

  End Sub

  ''' <summary>
  ''' Builds a new dto on every call, replacing m_Dto, so changes to an earlier returned dto are not
  ''' reflected here.
  ''' </summary>
  Public Function GetDto() As dtoScaleBatch
    m_Dto = New dtoScaleBatch()
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted

    ' IsInserted wins: an inserted object's dto is flagged IsInserted and HasChanges is left
    ' unset; otherwise HasChanges is set only when the object reports changes.
    If IsInserted Then
      m_Dto.IsInserted = True
    Else
      If HasChanges Then
        m_Dto.HasChanges = True
      End If
    End If

    m_Dto.Scale_Batch_ID = Scale_Batch_ID
    m_Dto.Scale_Location_ID = Scale_Location_ID
    m_Dto.Name_TX = Name_TX
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Log_TX = Log_TX
    m_Dto.Ref_Batch_Status_CD = Ref_Batch_Status_CD
    m_Dto.Scale_Batch_DT = Scale_Batch_DT
    m_Dto.Price_Change_CD = Price_Change_CD
    m_Dto.Scale_ID = Scale_ID

    ' Runs after m_Dto has been assigned and filled, so the child step sees this call's dto.
    ' IsPriceBatch and ParentList are not carried over.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' The copy starts from the parameterless constructor (IsPriceBatch False, LoadNew run) and
  ''' receives values through the setters, so each non-empty value raises a notification on the
  ''' clone. IsDeleted, the Original values, ParentList and IsPriceBatch are not copied, and
  ''' AcceptChanges is not called.
  ''' </summary>
  Public Function GetClone() As ScaleBatch
    Dim clone As New ScaleBatch()
    clone.DtoGUID = System.Guid.NewGuid()
    clone.Scale_Batch_ID = Scale_Batch_ID
    clone.Scale_Location_ID = Scale_Location_ID
    clone.Name_TX = Name_TX
    clone.Creat_DT = Creat_DT
    clone.Creat_BY = Creat_BY
    clone.Mod_DT = Mod_DT
    clone.Mod_BY = Mod_BY
    clone.Activ_YN = Activ_YN
    clone.Log_TX = Log_TX
    clone.Ref_Batch_Status_CD = Ref_Batch_Status_CD
    clone.Scale_Batch_DT = Scale_Batch_DT
    clone.Price_Change_CD = Price_Change_CD
    clone.Scale_ID = Scale_ID
    Return clone
  End Function

End Class
