' Holds one record of four columns (vendor id, vendor name, a modification timestamp and an active
' flag) as an editable object built on BaseBizDataObject, and exchanges it with
' PosCommon.dtoV_Vendor_LOV. Every column is kept three times: current values, a BeginEdit
' snapshot that CancelEdit restores, and originals set by AcceptChanges and read through the
' Original* properties. LoadDataFromDto fills the object through the setters and accepts by
' default. GetDto returns a new DTO carrying the current values and the inherited insert, change
' and delete flags.
Imports GalriVik
Imports System.Collections.Generic

Public Class V_Vendor_LOV
    Inherits BaseBizDataObject

#Region " Class Level Variables "

   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Holds the last DTO loaded or built; GetDto overwrites it on every call.
   ''' </summary>
   Private m_Dto As PosCommon.dtoV_Vendor_LOV
   Private m_Vendor_ID As Nullable(Of Decimal)
   Private m_Vendor_Name_TX As String
   Private m_Mod_DT As Nullable(Of DateTime)
   Private m_Activ_YN As String
   ''' <summary>
   ''' Snapshot for CancelEdit, taken only when BeginEdit starts a new edit.
   ''' </summary>
   Private m_OldVendor_ID As Nullable(Of Decimal)
   Private m_OldVendor_Name_TX As String
   Private m_OldMod_DT As Nullable(Of DateTime)
   Private m_OldActiv_YN As String
   ''' <summary>
   ''' Holds the values at the last AcceptChanges; exposed read-only through the Original*
   ''' properties.
   ''' </summary>
   Private m_OrgVendor_ID As Nullable(Of Decimal)
   Private m_OrgVendor_Name_TX As String
   Private m_OrgMod_DT As Nullable(Of DateTime)
   Private m_OrgActiv_YN As String

   ''' <summary>
   ''' Names the owning collection; CancelEdit removes a new row from it.
   ''' </summary>
   Friend m_ParentList As V_Vendor_LOVCollection

#End Region

#Region " Constructors "

     Public Sub New()

        MyBase.New

        LoadNew()

     End Sub

     ''' <summary>
     ''' Assigns the fields directly: no notifications, no originals, and LoadNew is not called.
     ''' </summary>
     Public Sub New(ByVal nVendor_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nActiv_YN As String)

       m_Vendor_ID = nVendor_ID
       m_Vendor_Name_TX = nVendor_Name_TX
       m_Mod_DT = nMod_DT
       m_Activ_YN = nActiv_YN

    End Sub

#End Region

#Region " Public Properties "

   Public Property ParentList() As V_Vendor_LOVCollection
      Get
         Return m_ParentList
      End Get
      Set(ByVal Value As V_Vendor_LOVCollection)
         m_ParentList = Value
      End Set
   End Property

#End Region

#Region " Public Methods "

   ''' <summary>
   ''' Records the originals before the base class's own accept step runs.
   ''' </summary>
   Overrides Sub AcceptChanges()

      m_OrgVendor_ID = m_Vendor_ID
      m_OrgVendor_Name_TX = m_Vendor_Name_TX
      m_OrgMod_DT = m_Mod_DT
      m_OrgActiv_YN = m_Activ_YN

      MyBase.AcceptChanges()

   End Sub


   ''' <summary>
   ''' Repeated calls during one edit keep the first snapshot, so a cancel returns to the state
   ''' before editing began.
   ''' </summary>
   Public Overrides Sub BeginEdit()

      If Not m_Editing Then
         m_OldVendor_ID = m_Vendor_ID
         m_OldVendor_Name_TX = m_Vendor_Name_TX
         m_OldMod_DT = m_Mod_DT
         m_OldActiv_YN = m_Activ_YN
      End If
      m_Editing = True

   End Sub

   ''' <summary>
   ''' Writes the snapshot back without going through the setters, so no notifications are raised.
   ''' </summary>
   Public Overrides Sub CancelEdit()

      If m_Editing Then
         m_Vendor_ID = m_OldVendor_ID
         m_Vendor_Name_TX = m_OldVendor_Name_TX
         m_Mod_DT = m_OldMod_DT
         m_Activ_YN = m_OldActiv_YN
      End If

      ' Runs even without an active edit, so a new row is always taken out of its parent
      ' collection on cancel.
      If m_NewObject And m_ParentList IsNot Nothing Then _
         m_ParentList.Remove(Me)

      m_Editing = False

   End Sub

   Public Property DtoGUID() As Guid
      Get
         Return m_DtoGUID
      End Get
      Set(ByVal Value As Guid)
        m_DtoGUID = Value
      End Set
   End Property

   Public Property Vendor_ID() As Nullable(Of Decimal)
      Get
         If m_Vendor_ID.HasValue Then
            Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
         Else
            Return New Nullable(Of Decimal)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue And Not m_Vendor_ID.HasValue Then
            m_Vendor_ID = Value
            NotifyPropertyChanged("Vendor_ID")
         ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
            m_Vendor_ID = Value
            NotifyPropertyChanged("Vendor_ID")
         ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
            m_Vendor_ID = Value
            NotifyPropertyChanged("Vendor_ID")
         End If
 End Set
   End Property

   Public Property Vendor_Name_TX() As String
      Get
         Return m_Vendor_Name_TX
      End Get
      Set(ByVal Value As String)
         ' Nothing and "" are treated as equal here, so neither replaces the other. Other values
         ' compare ordinally, so a change in letter case counts as a change.
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
            m_Vendor_Name_TX = Value
            NotifyPropertyChanged("Vendor_Name_TX")
         ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
            m_Vendor_Name_TX = Value
            NotifyPropertyChanged("Vendor_Name_TX")
         ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
            m_Vendor_Name_TX = Value
            NotifyPropertyChanged("Vendor_Name_TX")
         End If
 End Set
   End Property

   Public Property Mod_DT() As Nullable(Of DateTime)
      Get
         If m_Mod_DT.HasValue Then
            Return New Nullable(Of DateTime)(m_Mod_DT.Value)
         Else
            Return New Nullable(Of DateTime)
         End If
      End Get
      Set(ByVal Value As Nullable(Of DateTime))
         ' DateTime equality compares ticks only, so a value with the same ticks but a different
         ' Kind counts as equal: it is not stored and raises no notification.
         If Value.HasValue And Not m_Mod_DT.HasValue Then
            m_Mod_DT = Value
            NotifyPropertyChanged("Mod_DT")
         ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
            m_Mod_DT = Value
            NotifyPropertyChanged("Mod_DT")
         ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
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

   ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgVendor_ID
      End Get
   End Property

   ReadOnly Property OriginalVendor_Name_TX() As String
      Get
         Return m_OrgVendor_Name_TX
      End Get
   End Property

   ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
      Get
         Return m_OrgMod_DT
      End Get
   End Property

   ReadOnly Property OriginalActiv_YN() As String
      Get
         Return m_OrgActiv_YN
      End Get
   End Property

   ''' <summary>
   ''' Vendor_ID is the key; when it has no value, PkId returns Nothing.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
      Get
         Return Vendor_ID
      End Get
   End Property

   ''' <summary>
   ''' Always accepts, so the loaded values become the originals.
   ''' </summary>
   Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Vendor_LOV)
      LoadDataFromDto(dto, True)
   End Sub

   ''' <summary>
   ''' With Accept set to False, the loaded values do not become originals. Child DTOs load after
   ''' any accept.
   ''' </summary>
   Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Vendor_LOV, ByVal Accept As Boolean)

      StartDataLoad()

      m_Dto = dto

      ' Copy Dto data to Member variables 
      DtoGUID = dto.DtoGUID
      IsDeleted = dto.IsDeleted
      Vendor_ID = dto.Vendor_ID
      Vendor_Name_TX = dto.Vendor_Name_TX
      Mod_DT = dto.Mod_DT
      Activ_YN = dto.Activ_YN


      EndDataLoad()

      If Accept Then AcceptChanges()

   LoadDataInChildDtos()

End Sub

   ''' <summary>
   ''' Creates a new DTO on each call; the insert flag takes precedence over the change flag.
   ''' </summary>
   Public Function GetDto() As PosCommon.dtoV_Vendor_LOV

      m_Dto = New PosCommon.dtoV_Vendor_LOV

      m_Dto.DtoGUID = DtoGUID
      m_Dto.IsDeleted = IsDeleted
      If IsInserted Then
         m_Dto.IsInserted = True
      ElseIf HasChanges Then
         m_Dto.HasChanges = True
      End If

      ' Copy Data to Dto 
      m_Dto.Vendor_ID = Vendor_ID
      m_Dto.Vendor_Name_TX = Vendor_Name_TX
      m_Dto.Mod_DT = Mod_DT
      m_Dto.Activ_YN = Activ_YN

      GetChildDtos()

      Return m_Dto

   End Function

   ''' <summary>
   ''' Copies the four columns through the setters into an object from the parameterless
   ''' constructor. DtoGUID is not assigned here, and originals, IsDeleted and ParentList are not
   ''' copied.
   ''' </summary>
   Public Function GetClone() As V_Vendor_LOV

      Return New V_Vendor_LOV With { _
         .Vendor_ID = Me.Vendor_ID, _
         .Vendor_Name_TX = Me.Vendor_Name_TX, _
         .Mod_DT = Me.Mod_DT, _
         .Activ_YN = Me.Activ_YN _
   }

   End Function

#End Region

End Class
