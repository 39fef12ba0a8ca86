' Wraps one manufacturing order status row as a business object that tracks current values, an
' undo snapshot and an accepted baseline for each of its seven fields. LoadDataFromDto fills the
' object through its property setters, bracketed by StartDataLoad and EndDataLoad, and unless told
' otherwise accepts the result as the baseline before loading child DTOs. GetDto turns the current
' values back into a newly built DTO flagged as inserted or changed. BeginEdit saves a snapshot
' that CancelEdit restores, and a cancelled new object is removed from the collection it belongs
' to. GetClone yields an independent copy of the values.
Imports GalriVik
Imports PosCommon


Public Class RefMfgOrderSts
   Inherits BaseBizDataObject
   
   ''' <summary>
   ''' GUID passed between the object and its DTO; unlike the lot status class, GetClone here does
   ''' not assign it.
   ''' </summary>
   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Kept from the last load or GetDto call; each GetDto call swaps in a new instance.
   ''' </summary>
   Private m_Dto As dtoRefMfgOrderSts
   Private m_Ref_Mfg_Order_Sts_CD As String
   Private m_Name_TX As String
   Private m_Creat_DT As Date?
   Private m_Creat_BY As String
   Private m_Mod_DT As Date?
   Private m_Mod_BY As String
   Private m_Activ_YN As String

   ''' <summary>
   ''' Undo copy filled by BeginEdit and read back only by CancelEdit.
   ''' </summary>
   Private m_OldRef_Mfg_Order_Sts_CD As String
   Private m_OldName_TX As String
   Private m_OldCreat_DT As Date?
   Private m_OldCreat_BY As String
   Private m_OldMod_DT As Date?
   Private m_OldMod_BY As String
   Private m_OldActiv_YN As String

   ''' <summary>
   ''' Accepted baseline, written in this class only by AcceptChanges and exposed through the
   ''' Original properties.
   ''' </summary>
   Private m_OrgRef_Mfg_Order_Sts_CD As String
   Private m_OrgName_TX As String
   Private m_OrgCreat_DT As Date?
   Private m_OrgCreat_BY As String
   Private m_OrgMod_DT As Date?
   Private m_OrgMod_BY As String
   Private m_OrgActiv_YN As String

   ''' <summary>
   ''' Set by the owning collection or through ParentList; when it is Nothing, CancelEdit skips the
   ''' removal step.
   ''' </summary>
   Friend m_ParentList As RefMfgOrderStsCollection

   ' inplement change-tracking collections for this object
   #Region "Change Management Code"

   ''' <summary>
   ''' The only constructor that runs LoadNew.
   ''' </summary>
   Public Sub New()
      LoadNew()
   End Sub

   ''' <summary>
   ''' Fills the fields without going through the setters, so no notifications are raised and
   ''' neither the snapshot nor the baseline is set by this call.
   ''' </summary>
   Public Sub New(  _
       nRef_Mfg_Order_Sts_CD As String, _
       nName_TX As String, _
       nCreat_DT As Date?, _
       nCreat_BY As String, _
       nMod_DT As Date?, _
       nMod_BY As String, _
       nActiv_YN As String)
      m_Ref_Mfg_Order_Sts_CD = nRef_Mfg_Order_Sts_CD
      m_Name_TX = nName_TX
      m_Creat_DT = nCreat_DT
      m_Creat_BY = nCreat_BY
      m_Mod_DT = nMod_DT
      m_Mod_BY = nMod_BY
      m_Activ_YN = nActiv_YN
      
   End Sub

   Public Property ParentList As RefMfgOrderStsCollection
      Get
         Return m_ParentList
      End Get
      Set(value As RefMfgOrderStsCollection)
         m_ParentList = value
      End Set
   End Property


   ''' <summary>
   ''' The baseline is copied from the current fields first and the base class accept runs after, so
   ''' both see the same accepted state.
   ''' </summary>
   Public Overrides Sub AcceptChanges()
      m_OrgRef_Mfg_Order_Sts_CD = m_Ref_Mfg_Order_Sts_CD
      m_OrgName_TX = m_Name_TX
      m_OrgCreat_DT = m_Creat_DT
      m_OrgCreat_BY = m_Creat_BY
      m_OrgMod_DT = m_Mod_DT
      m_OrgMod_BY = m_Mod_BY
      m_OrgActiv_YN = m_Activ_YN

      MyBase.AcceptChanges()
   End Sub

   ' implement BeginEdit Method so that the object can be restored to the original version
   Public Overrides Sub BeginEdit()
      ' A repeated BeginEdit during an open edit leaves the first snapshot alone, so nested calls
      ' cannot overwrite the values CancelEdit will restore.
      If Not m_Editing Then
         m_OldRef_Mfg_Order_Sts_CD = m_Ref_Mfg_Order_Sts_CD
         m_OldName_TX = m_Name_TX
         m_OldCreat_DT = m_Creat_DT
         m_OldCreat_BY = m_Creat_BY
         m_OldMod_DT = m_Mod_DT
         m_OldMod_BY = m_Mod_BY
         m_OldActiv_YN = m_Activ_YN
      End If
      m_Editing = True
   End Sub

   ''' <summary>
   ''' Field restore depends on m_Editing, while the list removal depends on m_NewObject and a
   ''' parent list; the two checks are independent, and m_Editing is cleared on every call.
   ''' </summary>
   Public Overrides Sub CancelEdit()
      If m_Editing Then
         m_Ref_Mfg_Order_Sts_CD = m_OldRef_Mfg_Order_Sts_CD
         m_Name_TX = m_OldName_TX
         m_Creat_DT = m_OldCreat_DT
         m_Creat_BY = m_OldCreat_BY
         m_Mod_DT = m_OldMod_DT
         m_Mod_BY = m_OldMod_BY
         m_Activ_YN = m_OldActiv_YN
      End If
      if m_NewObject And m_ParentList IsNot Nothing then
         m_ParentList.Remove(Me)
      End If
      m_Editing = False
   End Sub


   #End Region


   #Region " Simple Properties "

   Public Property DtoGUID As Guid
      Get
         Return m_DtoGUID
      End Get
      Set(ByVal Value As Guid)
         m_DtoGUID = Value
      End Set
   End Property

   Public Property Ref_Mfg_Order_Sts_CD As String
      Get
         Return m_Ref_Mfg_Order_Sts_CD
      End Get
      Set(ByVal Value As String)
         ' Blank means Nothing or "", and blank to blank is ignored; for example, current "OPEN"
         ' with value Nothing assigns and notifies, current Nothing with value "" does neither,
         ' and "OPEN" to "OPEN" does neither.
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) Then
            m_Ref_Mfg_Order_Sts_CD = Value
            NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
         ElseIf Not String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) And String.IsNullOrEmpty(Value) Then
            m_Ref_Mfg_Order_Sts_CD = Value
            NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
         ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mfg_Order_Sts_CD) AndAlso Not Value.Equals(m_Ref_Mfg_Order_Sts_CD) Then
            m_Ref_Mfg_Order_Sts_CD = Value
            NotifyPropertyChanged("Ref_Mfg_Order_Sts_CD")
         End If
      End Set
   End Property

   Public Property Name_TX As String
      Get
         Return m_Name_TX
      End Get
      Set(ByVal Value As String)
         ' Follows the same rule as the code, so a name changed only in letter case still counts
         ' as a change.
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

   Public Property Creat_DT As Date?
      Get
         ' An empty field gives Nothing, and otherwise a nullable holding the same date.
         If (Not m_Creat_DT.HasValue) Then
            Return Nothing
         Else
            Return New Date?(m_Creat_DT.Value)
         End If
      End Get
      Set(ByVal Value As Date?)
         ' The third branch compares two present dates by value, so assigning an equal date raises
         ' no notification.
         If Value.HasValue And Not m_Creat_DT.HasValue Then
            m_Creat_DT = Value
            NotifyPropertyChanged("Creat_DT")
         ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
            m_Creat_DT = Value
            NotifyPropertyChanged("Creat_DT")
         ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
            m_Creat_DT = Value
            NotifyPropertyChanged("Creat_DT")
         End If
      End Set
   End Property

   Public Property Creat_BY As String
      Get
         Return m_Creat_BY
      End Get
      Set(ByVal Value As String)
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

   Public Property Mod_DT As Date?
      Get
         If (Not m_Mod_DT.HasValue) Then
            Return Nothing
         Else
            Return New Date?(m_Mod_DT.Value)
         End If
      End Get
      Set(ByVal Value As Date?)
         ' Same present, absent and changed cases as the creation date.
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

   Public Property Mod_BY As String
      Get
         Return m_Mod_BY
      End Get
      Set(ByVal Value As String)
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

   Public Property Activ_YN As String
      Get
         Return m_Activ_YN
      End Get
      Set(ByVal Value As String)
         ' The setter stores any non-blank string as given.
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


   #End Region

   ''' <summary>
   ''' Returns the code as last accepted, even while an edit is open or after the current code has
   ''' changed.
   ''' </summary>
   public ReadOnly Property OriginalRef_Mfg_Order_Sts_CD As String 
      Get
        return m_OrgRef_Mfg_Order_Sts_CD
     End Get
   End Property

   public ReadOnly Property OriginalName_TX As String 
      Get
        return m_OrgName_TX
     End Get
   End Property

   public ReadOnly Property OriginalCreat_DT As Date?
      Get
         return m_OrgCreat_DT
      End Get
   End Property

   public ReadOnly Property OriginalCreat_BY As String 
      Get
        return m_OrgCreat_BY
     End Get
   End Property

   public ReadOnly Property OriginalMod_DT As Date?
      Get
         return m_OrgMod_DT
      End Get
   End Property

   public ReadOnly Property OriginalMod_BY As String 
      Get
        return m_OrgMod_BY
     End Get
   End Property

   public ReadOnly Property OriginalActiv_YN As String 
      Get
        return m_OrgActiv_YN
     End Get
   End Property


   ''' <summary>
   ''' Keyed on the status code, so changing the code through its setter changes the key as well.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
      Get
         Return Ref_Mfg_Order_Sts_CD
      End Get
   End Property


   ''' <summary>
   ''' Shorthand that always accepts after loading.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefMfgOrderSts)
      LoadDataFromDto(dto, True)
   End Sub

   ''' <summary>
   ''' m_Dto keeps a reference to the incoming DTO, and the values are copied through the setters,
   ''' where a blank-to-blank assignment is skipped.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefMfgOrderSts, Accept As Boolean)
      StartDataLoad()

      m_Dto = dto
      Me.DtoGUID = dto.DtoGUID
      Me.IsDeleted = dto.IsDeleted

      Me.Ref_Mfg_Order_Sts_CD = dto.Ref_Mfg_Order_Sts_CD
      Me.Name_TX = dto.Name_TX
      Me.Creat_DT = dto.Creat_DT
      Me.Creat_BY = dto.Creat_BY
      Me.Mod_DT = dto.Mod_DT
      Me.Mod_BY = dto.Mod_BY
      Me.Activ_YN = dto.Activ_YN

      EndDataLoad()

      ' Accepting comes after EndDataLoad and before the child DTOs are loaded.
      If Accept Then AcceptChanges()
      LoadDataInChildDtos()
   End Sub

   ''' <summary>
   ''' Each call gives back a new DTO, and m_Dto then points at it rather than at the loaded one.
   ''' </summary>
   Public Function GetDto() As dtoRefMfgOrderSts
      m_Dto = New dtoRefMfgOrderSts
      m_Dto.DtoGUID = Me.DtoGUID
      m_Dto.IsDeleted = Me.IsDeleted
      ' Insert status wins over change status, so at most one of the two flags is set on the DTO.
      If Me.IsInserted Then
         m_Dto.IsInserted = True
      ElseIf Me.HasChanges Then
         m_Dto.HasChanges = True
      End If

      m_Dto.Ref_Mfg_Order_Sts_CD = Me.Ref_Mfg_Order_Sts_CD
      m_Dto.Name_TX = Me.Name_TX
      m_Dto.Creat_DT = Me.Creat_DT
      m_Dto.Creat_BY = Me.Creat_BY
      m_Dto.Mod_DT = Me.Mod_DT
      m_Dto.Mod_BY = Me.Mod_BY
      m_Dto.Activ_YN = Me.Activ_YN

      ' Called once the scalar values are copied into the new m_Dto.
      GetChildDtos()
      Return m_Dto
   End Function

   ''' <summary>
   ''' Copies only the seven values, through the setters, into an object made by the parameterless
   ''' constructor; DtoGUID, IsDeleted, ParentList and the baseline are not copied here.
   ''' </summary>
   Public Function GetClone() As RefMfgOrderSts
      Dim newDto As New RefMfgOrderSts
      newDto.Ref_Mfg_Order_Sts_CD = Me.Ref_Mfg_Order_Sts_CD
      newDto.Name_TX = Me.Name_TX
      newDto.Creat_DT = Me.Creat_DT
      newDto.Creat_BY = Me.Creat_BY
      newDto.Mod_DT = Me.Mod_DT
      newDto.Mod_BY = Me.Mod_BY
      newDto.Activ_YN = Me.Activ_YN

      Return newDto
   End Function


End Class
