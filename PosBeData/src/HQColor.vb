' Holds one colour record as an editable object with three copies of its fields: the current
' values, an edit snapshot that BeginEdit takes and CancelEdit restores, and the last accepted
' values that the Original properties expose. Data comes in through LoadDataFromDto. It assigns
' each field through its property setter between StartDataLoad and EndDataLoad, then by default
' calls AcceptChanges, so the loaded values become the originals. GetDto goes the other way and
' builds a fresh dto with the insert or change flag. Each setter stores a value and calls
' NotifyPropertyChanged only when the value differs from the current one.
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports GalriVik

Public Class HQColor

   Inherits BaseBizDataObject

#Region " Member Variables "

   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Holds the dto passed to the last LoadDataFromDto call or built by the last GetDto call,
   ''' whichever ran later.
   ''' </summary>
   Private m_Dto As PosCommon.dtoHQColor
   Private m_Color_ID As Nullable(Of Decimal)
   Private m_Name_TX As String
   Private m_Creat_DT As Nullable(Of Date)
   Private m_Creat_BY As String
   Private m_Mod_DT As Nullable(Of Date)
   Private m_Mod_BY As String
   Private m_Activ_YN As String

   ''' <summary>
   ''' Edit snapshot: written only by the first BeginEdit of an edit and read back only by
   ''' CancelEdit.
   ''' </summary>
   Private m_OldColor_ID As Nullable(Of Decimal)
   Private m_OldName_TX As String
   Private m_OldCreat_DT As Nullable(Of Date)
   Private m_OldCreat_BY As String
   Private m_OldMod_DT As Nullable(Of Date)
   Private m_OldMod_BY As String
   Private m_OldActiv_YN As String

   ''' <summary>
   ''' Accepted values: in this class only AcceptChanges assigns them, so they stay Nothing until
   ''' AcceptChanges first runs.
   ''' </summary>
   Private m_OrgColor_ID As Nullable(Of Decimal)
   Private m_OrgName_TX As String
   Private m_OrgCreat_DT As Nullable(Of Date)
   Private m_OrgCreat_BY As String
   Private m_OrgMod_DT As Nullable(Of Date)
   Private m_OrgMod_BY As String
   Private m_OrgActiv_YN As String

   ''' <summary>
   ''' Friend so collection code can attach the item; CancelEdit uses it to take an unsaved new item
   ''' back out of its list.
   ''' </summary>
   Friend m_ParentList As HQColorCollection

#End Region

#Region " Constructors "

   Public Sub New()

      LoadNew()

   End Sub

   ''' <summary>
   ''' Writes the fields directly rather than through the setters, so no change notification is
   ''' raised and LoadNew is not called; the Original properties stay Nothing until AcceptChanges.
   ''' </summary>
   Public Sub New(ByVal nColor_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String)

      m_Color_ID = nColor_ID
      m_Name_TX = nName_TX
      m_Creat_DT = nCreat_DT
      m_Creat_BY = nCreat_BY
      m_Mod_DT = nMod_DT
      m_Mod_BY = nMod_BY
      m_Activ_YN = nActiv_YN

   End Sub
#End Region

#Region " Parent list "

   Public Property ParentList() As HQColorCollection
      Get
         Return m_ParentList
      End Get
      Set(ByVal value As HQColorCollection)
         m_ParentList = value
      End Set
   End Property
#End Region

#Region " Methods "

   Public Overrides Sub AcceptChanges()

      ' Copies the current values over the accepted ones, so later edits are compared against this
      ' point.
      m_OrgColor_ID = m_Color_ID
      m_OrgName_TX = m_Name_TX
      m_OrgCreat_DT = m_Creat_DT
      m_OrgCreat_BY = m_Creat_BY
      m_OrgMod_DT = m_Mod_DT
      m_OrgMod_BY = m_Mod_BY
      m_OrgActiv_YN = m_Activ_YN

      MyBase.AcceptChanges()

   End Sub

   Public Overrides Sub BeginEdit()

      ' The guard keeps the first snapshot across nested calls: with Name_TX "Red", BeginEdit, set
      ' "Blue", BeginEdit again, then CancelEdit restores "Red", not "Blue".
      If Not m_Editing Then

         m_OldColor_ID = m_Color_ID
         m_OldName_TX = m_Name_TX
         m_OldCreat_DT = m_Creat_DT
         m_OldCreat_BY = m_Creat_BY
         m_OldMod_DT = m_Mod_DT
         m_OldMod_BY = m_Mod_BY
         m_OldActiv_YN = m_Activ_YN

      End If
      m_Editing = True

   End Sub

   Public Overrides Sub CancelEdit()

      If m_Editing Then

         ' Restores the fields directly, bypassing the setters, so no change notification is
         ' raised for the rolled-back values.
         m_Color_ID = m_OldColor_ID
         m_Name_TX = m_OldName_TX
         m_Creat_DT = m_OldCreat_DT
         m_Creat_BY = m_OldCreat_BY
         m_Mod_DT = m_OldMod_DT
         m_Mod_BY = m_OldMod_BY
         m_Activ_YN = m_OldActiv_YN

      End If

      ' This check sits outside the editing check, so a new object is removed from its parent list
      ' whenever CancelEdit runs, even with no edit in progress.
      If m_NewObject Then

         If m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
         End If

      End If
      m_Editing = False

   End Sub

#End Region

#Region " Public Properties "

   Public Property DtoGUID() As Guid
      Get
         Return m_DtoGUID
      End Get
      Set(ByVal value As Guid)
         m_DtoGUID = value
      End Set
   End Property

   Public Property Color_ID() As Nullable(Of Decimal)
      Get
         Dim result As Nullable(Of Decimal)
         ' Returns a separate Nullable holding the same value, or an empty one when no value is
         ' set.
         If Not m_Color_ID.HasValue Then
            result = New Nullable(Of Decimal)
         Else
            result = New Nullable(Of Decimal)(m_Color_ID.Value)
         End If
         Return result
      End Get
      Set(ByVal value As Nullable(Of Decimal))
         ' Three cases store and notify: empty to value, value to empty, and two different values.
         ' Setting 5 over 5, or Nothing over Nothing, does nothing.
         If value.HasValue And Not m_Color_ID.HasValue Then
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
         ElseIf m_Color_ID.HasValue And Not value.HasValue Then
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
         ElseIf value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not value.Equals(m_Color_ID) Then
            m_Color_ID = value
            NotifyPropertyChanged("Color_ID")
         End If
      End Set
   End Property

   Public Property Name_TX() As String
      Get
         Return m_Name_TX
      End Get
      Set(ByVal value As String)
         ' String.IsNullOrEmpty treats Nothing and "" alike. Setting "" over Nothing keeps Nothing
         ' and raises no notification. String.Equals compares ordinally and case-sensitively, so
         ' "red" to "Red" is stored and notified.
         If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
         ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
         ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
         End If
      End Set
   End Property

   Public Property Creat_DT() As Nullable(Of Date)
      Get
         Dim result As Nullable(Of Date)
         If Not m_Creat_DT.HasValue Then
            result = New Nullable(Of Date)
         Else
            result = New Nullable(Of Date)(m_Creat_DT.Value)
         End If
         Return result
      End Get
      Set(ByVal value As Nullable(Of Date))
         ' Uses the same three-case rule as Color_ID; two dates are equal only when their ticks
         ' match.
         If value.HasValue And Not m_Creat_DT.HasValue Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
         ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
         ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
         End If
      End Set
   End Property

   Public Property Creat_BY() As String
      Get
         Return m_Creat_BY
      End Get
      Set(ByVal value As String)
         ' Uses the same empty-equals-Nothing rule as Name_TX, as do Mod_BY and Activ_YN below.
         If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
         ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
         ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
         End If
      End Set
   End Property

   Public Property Mod_DT() As Nullable(Of Date)
      Get
         Dim result As Nullable(Of Date)
         If Not m_Mod_DT.HasValue Then
            result = New Nullable(Of Date)
         Else
            result = New Nullable(Of Date)(m_Mod_DT.Value)
         End If
         Return result
      End Get
      Set(ByVal value As Nullable(Of Date))
         If value.HasValue And Not m_Mod_DT.HasValue Then
            m_Mod_DT = value
            NotifyPropertyChanged("Mod_DT")
         ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
            m_Mod_DT = value
            NotifyPropertyChanged("Mod_DT")
         ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
            m_Mod_DT = value
            NotifyPropertyChanged("Mod_DT")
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
            NotifyPropertyChanged("Mod_BY")
         ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
         ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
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
            NotifyPropertyChanged("Activ_YN")
         ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
         ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
         End If
      End Set
   End Property

#End Region

#Region " Public ReadOnly properties "

   Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgColor_ID
      End Get
   End Property

   Public ReadOnly Property OriginalName_TX() As String
      Get
         Return m_OrgName_TX
      End Get
   End Property

   Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
      Get
         Return m_OrgCreat_DT
      End Get
   End Property

   Public ReadOnly Property OriginalCreat_BY() As String
      Get
         Return m_OrgCreat_BY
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

   ''' <summary>
   ''' Boxes Color_ID, so a record without an id yields Nothing as its key.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
      Get
         Return Color_ID
      End Get
   End Property


#End Region

#Region " Dto handling "

   Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoHQColor)

      ' Defaults to accepting the loaded values as the originals.
      LoadDataFromDto(dto, True)

   End Sub

   Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoHQColor, ByVal Accept As Boolean)

      ' Every assignment below passes through a property setter, so the change-detection rules
      ' above apply to values coming from the dto as well.
      StartDataLoad()

      m_Dto = dto
      DtoGUID = dto.DtoGUID
      IsDeleted = dto.IsDeleted
      Color_ID = dto.Color_ID
      Name_TX = dto.Name_TX
      Creat_DT = dto.Creat_DT
      Creat_BY = dto.Creat_BY
      Mod_DT = dto.Mod_DT
      Mod_BY = dto.Mod_BY
      Activ_YN = dto.Activ_YN

      EndDataLoad()

      ' With Accept False, the Original properties keep their earlier values, and the loaded data
      ' stays as unaccepted changes against them.
      If Accept Then
         AcceptChanges()
      End If

      ' Runs after the scalar fields are loaded and, if requested, accepted.
      LoadDataInChildDtos()

   End Sub

   Public Function GetDto() As PosCommon.dtoHQColor

      ' Builds a new dto on every call and replaces the stored one, so later edits never reach a
      ' dto handed out earlier.
      m_Dto = New PosCommon.dtoHQColor
      m_Dto.DtoGUID = DtoGUID
      m_Dto.IsDeleted = IsDeleted
      ' IsInserted takes precedence: an inserted record is never also flagged HasChanges. When
      ' neither holds, both flags keep the dto's defaults.
      If IsInserted Then
         m_Dto.IsInserted = True
      ElseIf HasChanges Then
         m_Dto.HasChanges = True
      End If
      m_Dto.Color_ID = Color_ID
      m_Dto.Name_TX = Name_TX
      m_Dto.Creat_DT = Creat_DT
      m_Dto.Creat_BY = Creat_BY
      m_Dto.Mod_DT = Mod_DT
      m_Dto.Mod_BY = Mod_BY
      m_Dto.Activ_YN = Activ_YN
      ' Runs only after m_Dto has been filled with the current values.
      GetChildDtos()

      Return m_Dto

   End Function

#End Region

#Region " Clone "

   Public Function GetClone() As HQColor

      ' Built through the default constructor, so the clone starts in the LoadNew state. It gets a
      ' fresh DtoGUID so it cannot be confused with this record's dto.
      Dim clone As New HQColor
      clone.DtoGUID = Guid.NewGuid
      ' Copies the current values, including Color_ID, through the setters. IsDeleted, the parent
      ' list and the accepted Original values are not copied.
      clone.Color_ID = Color_ID
      clone.Name_TX = Name_TX
      clone.Creat_DT = Creat_DT
      clone.Creat_BY = Creat_BY
      clone.Mod_DT = Mod_DT
      clone.Mod_BY = Mod_BY
      clone.Activ_YN = Activ_YN
      Return clone

   End Function

#End Region

End Class
