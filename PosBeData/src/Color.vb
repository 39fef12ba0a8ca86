' Holds one color record as an editable business object with three copies of its seven columns:
' current values, a snapshot taken by BeginEdit for CancelEdit to restore, and an accepted
' baseline that AcceptChanges refreshes and the Original properties expose. Data enters through
' LoadDataFromDto or the constructors and leaves through GetDto, which builds a fresh dtoColor
' from the current values. Property setters raise NotifyPropertyChanged only when a value really
' changes. A new object that is cancelled while in a ColorCollection takes itself out of that
' list.
Option Strict On

Imports GalriVik
Imports PosCommon

Partial Public Class Color
  Inherits BaseBizDataObject

  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Reassigned on every LoadDataFromDto and GetDto call, so it holds whichever dto was loaded or
  ''' built last.
  ''' </summary>
  Private m_Dto As dtoColor

#Region "member vars"

  Private m_Color_ID As Decimal?
  Private m_Name_TX As String
  Private m_Creat_DT As Date?
  Private m_Creat_BY As String
  Private m_Mod_DT As Date?
  Private m_Mod_BY As String
  Private m_Activ_YN As String

  ''' <summary>
  ''' Snapshot written by BeginEdit and read back by CancelEdit.
  ''' </summary>
  Private m_OldColor_ID As Decimal?
  Private m_OldName_TX As String
  Private m_OldCreat_DT As Date?
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Date?
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String

  ''' <summary>
  ''' Baseline written only by AcceptChanges; stays Nothing until that runs.
  ''' </summary>
  Private m_OrgColor_ID As Decimal?
  Private m_OrgName_TX As String
  Private m_OrgCreat_DT As Date?
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Date?
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String

  ''' <summary>
  ''' Friend so the owning collection in this assembly can set it directly; CancelEdit uses it to
  ''' remove an unsaved object.
  ''' </summary>
  Friend m_ParentList As ColorCollection
#End Region ' member vars

  Public Overrides Sub LoadDefaults()
    ' Set through the property, so a change notification is raised as well.
    Activ_YN = "Y"
  End Sub ' LoadDefaults


#Region "Constructors"
  Public Sub New()
    Me.LoadNew()
  End Sub ' New

  ''' <summary>
  ''' Writes the fields directly: no change notifications and no LoadNew, and the Original values
  ''' stay Nothing until AcceptChanges is called.
  ''' </summary>
  Public Sub New(ByVal nColor_ID As Decimal?, _
  ByVal nName_TX As String, _
  ByVal nCreat_DT As Date?, _
  ByVal nCreat_BY As String, _
  ByVal nMod_DT As Date?, _
  ByVal nMod_BY As String, _
  ByVal nActiv_YN As String)

    m_Color_ID = nColor_ID
    m_Name_TX = nName_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN

  End Sub ' New

#End Region ' Constructors


  Public Property ParentList As ColorCollection
    Get
      Return Me.m_ParentList
    End Get
    Set(value As ColorCollection)
      Me.m_ParentList = value
    End Set
  End Property


#Region "BeginEdit, CancelEdit, AcceptChanges Methods"

  Public Overrides Sub AcceptChanges()

    ' Copies every current column into the baseline, so afterwards each Original property equals
    ' its current property.
    m_OrgColor_ID = m_Color_ID
    m_OrgName_TX = m_Name_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN

    MyBase.AcceptChanges()

  End Sub ' AcceptChanges

  Public Overrides Sub BeginEdit()

    ' Only the first BeginEdit takes a snapshot; nested calls keep the earlier one, so CancelEdit
    ' goes back to the state before editing began.
    If Not Me.m_Editing Then
      m_OldColor_ID = m_Color_ID
      m_OldName_TX = m_Name_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN

    End If
    Me.m_Editing = True

  End Sub ' BeginEdit

  Public Overrides Sub CancelEdit()

    ' Restores fields directly, so no change notifications are raised for the rolled-back values.
    If Me.m_Editing Then
      m_Color_ID = m_OldColor_ID
      m_Name_TX = m_OldName_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN

    End If
    ' Runs even when no edit was in progress: cancelling a new object drops it from its parent
    ' list entirely.
    If Me.m_NewObject AndAlso Me.m_ParentList IsNot Nothing Then
      Me.m_ParentList.Remove(Me)
    End If
    Me.m_Editing = False

  End Sub ' CancelEdit

#End Region ' BeginEdit, CancelEdit, AcceptChanges Methods

#Region "column Properties"

  Public Property DtoGUID As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(value As System.Guid)
      m_DtoGUID = value
    End Set
  End Property

  Public Property Color_ID As Decimal?
    Get
      If Me.m_Color_ID Is Nothing Then
        Return Nothing
      Else
        Return New Decimal?(Me.m_Color_ID.Value)
      End If
    End Get
    Set(value As Decimal?)
      ' Nothing and a value count as different, so going from 5 to Nothing notifies, while 5 to 5
      ' or Nothing to Nothing does not.
      Dim oldValue As Decimal? = Me.m_Color_ID
      ' Test for nullable equality, moving on if both are Nothing
      If (value Is Nothing) AndAlso (oldValue Is Nothing) Then
        Exit Property
      End If
      ' Test for equality, moving on if equal
      If (value IsNot Nothing) AndAlso (oldValue IsNot Nothing) AndAlso (value.Value = oldValue.Value) Then
        Exit Property
      End If
      Me.m_Color_ID = value
      Me.NotifyPropertyChanged("Color_ID")
    End Set
  End Property

  Public Property Name_TX As String
    Get
      Return Me.m_Name_TX
    End Get
    Set(value As String)
      Dim oldValue As String = Me.m_Name_TX
      ' Test for empty equality, moving on if both are empty
      If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(oldValue) Then
        Exit Property
      End If
      ' Test for equality, moving on if equal
      If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(oldValue)) AndAlso (value.Equals(oldValue)) Then
        Exit Property
      End If
      Me.m_Name_TX = value
      Me.NotifyPropertyChanged("Name_TX")
    End Set
  End Property

  Public Property Creat_DT As Date?
    Get
      If Me.m_Creat_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(Me.m_Creat_DT.Value)
      End If
    End Get
    Set(value As Date?)
      Dim oldValue As Date? = Me.m_Creat_DT
      ' Test for nullable equality, moving on if both are Nothing
      If (value Is Nothing) AndAlso (oldValue Is Nothing) Then
        Exit Property
      End If
      ' Test for equality, moving on if equal
      If (value IsNot Nothing) AndAlso (oldValue IsNot Nothing) AndAlso (value.Value = oldValue.Value) Then
        Exit Property
      End If
      Me.m_Creat_DT = value
      Me.NotifyPropertyChanged("Creat_DT")
    End Set
  End Property

  Public Property Creat_BY As String
    Get
      Return Me.m_Creat_BY
    End Get
    Set(value As String)
      Dim oldValue As String = Me.m_Creat_BY
      ' Test for empty equality, moving on if both are empty
      If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(oldValue) Then
        Exit Property
      End If
      ' Test for equality, moving on if equal
      If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(oldValue)) AndAlso (value.Equals(oldValue)) Then
        Exit Property
      End If
      Me.m_Creat_BY = value
      Me.NotifyPropertyChanged("Creat_BY")
    End Set
  End Property

  Public Property Mod_DT As Date?
    Get
      If Me.m_Mod_DT Is Nothing Then
        Return Nothing
      Else
        Return New Date?(Me.m_Mod_DT.Value)
      End If
    End Get
    Set(value As Date?)
      Dim oldValue As Date? = Me.m_Mod_DT
      ' Test for nullable equality, moving on if both are Nothing
      If (value Is Nothing) AndAlso (oldValue Is Nothing) Then
        Exit Property
      End If
      ' Test for equality, moving on if equal
      If (value IsNot Nothing) AndAlso (oldValue IsNot Nothing) AndAlso (value.Value = oldValue.Value) Then
        Exit Property
      End If
      Me.m_Mod_DT = value
      Me.NotifyPropertyChanged("Mod_DT")
    End Set
  End Property

  Public Property Mod_BY As String
    Get
      Return Me.m_Mod_BY
    End Get
    Set(value As String)
      Dim oldValue As String = Me.m_Mod_BY
      ' Test for empty equality, moving on if both are empty
      If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(oldValue) Then
        Exit Property
      End If
      ' Test for equality, moving on if equal
      If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(oldValue)) AndAlso (value.Equals(oldValue)) Then
        Exit Property
      End If
      Me.m_Mod_BY = value
      Me.NotifyPropertyChanged("Mod_BY")
    End Set
  End Property

  Public Property Activ_YN As String
    Get
      Return Me.m_Activ_YN
    End Get
    Set(value As String)
      Dim oldValue As String = Me.m_Activ_YN
      ' Test for empty equality, moving on if both are empty
      If String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(oldValue) Then
        Exit Property
      End If
      ' Test for equality, moving on if equal
      If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(oldValue)) AndAlso (value.Equals(oldValue)) Then
        Exit Property
      End If
      Me.m_Activ_YN = value
      Me.NotifyPropertyChanged("Activ_YN")
    End Set
  End Property


  ''' <summary>
  ''' Reflects the last AcceptChanges, not the last BeginEdit.
  ''' </summary>
  Public ReadOnly Property OriginalColor_ID As Decimal?
    Get
      Return m_OrgColor_ID
    End Get
  End Property

  Public ReadOnly Property OriginalName_TX As String
    Get
      Return m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT As Date?
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_BY As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Public ReadOnly Property OriginalMod_DT As Date?
    Get
      Return m_OrgMod_DT
    End Get
  End Property

  Public ReadOnly Property OriginalMod_BY As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

  Public ReadOnly Property OriginalActiv_YN As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property


#End Region ' column Properties

#Region "LoadDataFromDto, GetDto, GetClone Methods"

  Public Overrides ReadOnly Property PkId As Object
    Get
      ' Boxes the nullable ID; an object that has no ID yet returns Nothing.
      Return Color_ID
    End Get
  End Property

  Public Sub LoadDataFromDto(dto As dtoColor)
    ' Defaults to accepting, so a plain load leaves the Original properties equal to the dto.
    LoadDataFromDto(dto, True)
  End Sub ' LoadDataFromDto

  Public Sub LoadDataFromDto(dto As dtoColor, Accept As Boolean)

    ' Every assignment up to EndDataLoad goes through the property setters, bracketed by the base
    ' class load calls.
    StartDataLoad()

    ' A Nothing dto fails on the next line when DtoGUID is read.
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.Color_ID = dto.Color_ID
    Me.Name_TX = dto.Name_TX
    Me.Creat_DT = dto.Creat_DT
    Me.Creat_BY = dto.Creat_BY
    Me.Mod_DT = dto.Mod_DT
    Me.Mod_BY = dto.Mod_BY
    Me.Activ_YN = dto.Activ_YN

    EndDataLoad()

    ' Passing False keeps the old baseline, so the Original properties still show pre-load values
    ' after the load.
    If Accept Then
      Me.AcceptChanges()
    End If

    ' Runs after AcceptChanges, so child dtos are loaded after this object's baseline is set.
    LoadDataInChildDtos()

  End Sub ' LoadDataFromDto

  Public Function GetDto() As dtoColor

    ' A new dto every call, so earlier returned dtos are not changed by later calls.
    m_Dto = New dtoColor()

    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' Inserted wins over changed: an inserted object gets IsInserted True and HasChanges is left
    ' at its default, and neither flag is ever set False here.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    Else
      If Me.HasChanges Then
        m_Dto.HasChanges = True
      End If
    End If
    m_Dto.Color_ID = Me.Color_ID
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Activ_YN = Me.Activ_YN
    ' Called after the columns are filled, while m_Dto already points at the dto being returned.
    GetChildDtos()

    Return m_Dto

  End Function ' GetDto

  Public Function GetClone() As Color

    ' Built through the parameterless constructor, so LoadNew runs on it first.
    Dim vClone As New Color()

    ' Only the seven current columns are copied, through the setters; DtoGUID, ParentList, edit
    ' snapshot and baseline are not, and Activ_YN overwrites the default from LoadDefaults.
    vClone.Color_ID = Me.Color_ID
    vClone.Name_TX = Me.Name_TX
    vClone.Creat_DT = Me.Creat_DT
    vClone.Creat_BY = Me.Creat_BY
    vClone.Mod_DT = Me.Mod_DT
    vClone.Mod_BY = Me.Mod_BY
    vClone.Activ_YN = Me.Activ_YN

    Return vClone

  End Function ' Clone

#End Region ' LoadDataFromDto, GetDto, GetClone  Methods

End Class ' Color
