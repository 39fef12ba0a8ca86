' Holds one options-category record as an editable business object, with change-notifying
' properties, an edit snapshot for undo, and a baseline snapshot exposed through the Original*
' properties. Data comes in either through the field-taking constructor or through
' LoadDataFromDto, whose assignments pass through the property setters; GetDto goes the other way,
' building a new dto that carries the insert or change flag. CancelEdit restores values only after
' BeginEdit has taken a snapshot, and AcceptChanges resets the Original* baseline. Each setter
' stores and notifies only when the value really changes, treating Nothing and an empty string
' alike.
Imports GalriVik
Imports PosCommon

Public Class OptionsCategory
Inherits BaseBizDataObject

''' <summary>
''' Friend, so code in the same assembly can set it without going through ParentList; CancelEdit
''' uses it to detach an unsaved new record.
''' </summary>
Friend m_ParentList As OptionsCategoryCollection
''' <summary>
''' Holds the dto most recently loaded, or the one most recently built by GetDto.
''' </summary>
Private m_Dto As dtoOptionsCategory
''' <summary>
''' Goes through the Activ_YN setter, so listeners are notified only when the flag was not already
''' "Y".
''' </summary>
Public Overrides Sub LoadDefaults()
       Activ_YN = "Y"

End Sub


''' <summary>
''' Backs Required_YN; the dto mapping methods below neither read nor write it, so its value lives
''' only on this object and in the edit snapshot.
''' </summary>
Private m_Required_YN As String
Public Property Required_YN() As String
Get
	Return m_Required_YN
End Get
Set(ByVal value As String)
	' Three branches decide whether the value changed: empty to non-empty, non-empty to empty, or
	' two non-empty strings that differ by ordinal, case-sensitive comparison. Nothing and "" both
	' count as empty, so setting "" on a Nothing field matches no branch and leaves Nothing with
	' no notification; "Y" over "Y" does nothing, while "y" over "Y" stores and notifies.
	If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Required_YN)) Then
	   m_Required_YN = value
	   NotifyPropertyChanged("Required_YN")
       ElseIf (Not String.IsNullOrEmpty(m_Required_YN) And String.IsNullOrEmpty(value)) Then
           m_Required_YN = value
           NotifyPropertyChanged("Required_YN")
	ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Required_YN)) AndAlso Not value.Equals(m_Required_YN) Then
		m_Required_YN = value
		NotifyPropertyChanged("Required_YN")
	End If
End Set
End Property
Private m_MultiSelect_YN As String
Public Property MultiSelect_YN() As String
Get
	Return m_MultiSelect_YN
End Get
Set(ByVal value As String)
	' Same change rules as Required_YN; MultiSelect_YN is likewise not carried by the dto mapping
	' or by GetClone.
	If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_MultiSelect_YN)) Then
	   m_MultiSelect_YN = value
	   NotifyPropertyChanged("MultiSelect_YN")
       ElseIf (Not String.IsNullOrEmpty(m_MultiSelect_YN) And String.IsNullOrEmpty(value)) Then
           m_MultiSelect_YN = value
           NotifyPropertyChanged("MultiSelect_YN")
	ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_MultiSelect_YN)) AndAlso Not value.Equals(m_MultiSelect_YN) Then
		m_MultiSelect_YN = value
		NotifyPropertyChanged("MultiSelect_YN")
	End If
End Set
End Property
   ''' <summary>
   ''' Runs LoadNew after the base constructor; the field-taking overload below does not.
   ''' </summary>
   Public Sub New()
       MyBase.New()

       LoadNew()
       'Add any initialization after the LoadNew() call.

   End Sub
   ''' <summary>
   ''' Writes straight to the backing fields, skipping the setters, so no change events fire and an
   ''' empty string is stored as given. The Original* values stay unset until AcceptChanges is
   ''' called.
   ''' </summary>
   Public Sub New(ByVal nOptions_Category_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nShow_On_POS_YN As String) 

       m_Options_Category_ID = nOptions_Category_ID
       m_Name_TX = nName_TX
       m_Creat_DT = nCreat_DT
       m_Creat_BY = nCreat_BY
       m_Mod_DT = nMod_DT
       m_Mod_BY = nMod_BY
       m_Activ_YN = nActiv_YN
       m_Store_ID = nStore_ID
       m_Show_On_POS_YN = nShow_On_POS_YN
  
   End Sub
Public Property ParentList() As OptionsCategoryCollection
Get
       Return m_ParentList
End Get
Set(ByVal value As OptionsCategoryCollection)
        m_ParentList = value
End Set
End Property
   ''' <summary>
   ''' Copies the current values into the m_Org* fields read by the Original* properties, then lets
   ''' the base class finish its own bookkeeping.
   ''' </summary>
   Public Overrides Sub AcceptChanges()
       
       m_OrgOptions_Category_ID = m_Options_Category_ID
       m_OrgName_TX = m_Name_TX
       m_OrgCreat_DT = m_Creat_DT
       m_OrgCreat_BY = m_Creat_BY
       m_OrgMod_DT = m_Mod_DT
       m_OrgMod_BY = m_Mod_BY
       m_OrgActiv_YN = m_Activ_YN
       m_OrgStore_ID = m_Store_ID
       m_OrgShow_On_POS_YN = m_Show_On_POS_YN
  
       MyBase.AcceptChanges()

   End Sub
   ''' <summary>
   ''' Only the first BeginEdit of an edit session takes the snapshot, so a repeated call does not
   ''' overwrite the values CancelEdit will restore.
   ''' </summary>
   Public Overrides Sub BeginEdit()
       If Not m_Editing Then
           m_OldOptions_Category_ID = m_Options_Category_ID
           m_OldName_TX = m_Name_TX
           m_OldCreat_DT = m_Creat_DT
           m_OldCreat_BY = m_Creat_BY
           m_OldMod_DT = m_Mod_DT
           m_OldMod_BY = m_Mod_BY
           m_OldActiv_YN = m_Activ_YN
           m_OldStore_ID = m_Store_ID
           m_OldShow_On_POS_YN = m_Show_On_POS_YN
           m_OldRequired_YN = m_Required_YN
           m_OldMultiSelect_YN = m_MultiSelect_YN
  
       End If
       m_Editing = True

   End Sub
   ''' <summary>
   ''' Restores the snapshot directly into the fields, bypassing the setters, so no property-changed
   ''' events are raised for the rolled-back values.
   ''' </summary>
   Public Overrides Sub CancelEdit()
       If m_Editing Then
           m_Options_Category_ID = m_OldOptions_Category_ID
           m_Name_TX = m_OldName_TX
           m_Creat_DT = m_OldCreat_DT
           m_Creat_BY = m_OldCreat_BY
           m_Mod_DT = m_OldMod_DT
           m_Mod_BY = m_OldMod_BY
           m_Activ_YN = m_OldActiv_YN
           m_Store_ID = m_OldStore_ID
           m_Show_On_POS_YN = m_OldShow_On_POS_YN
           m_Required_YN = m_OldRequired_YN
           m_MultiSelect_YN = m_OldMultiSelect_YN
  
       End If
	' Runs whether or not an edit was open: a record the base class flags as new and that sits in
	' a list is removed from that list.
	If (m_NewObject And m_ParentList IsNot Nothing) Then
		m_ParentList.Remove(Me)
	End If   
       m_Editing = False

   End Sub

   ''' <summary>
   ''' Identifies the object across dto round trips; GetClone gives each copy a new one.
   ''' </summary>
   Private m_DtoGUID As Guid
   Public Property DtoGUID() As Guid
       Get
           Return m_DtoGUID
       End Get
       Set(value As Guid)
           m_DtoGUID = value
       End Set
   End Property

   Private m_Options_Category_ID As System.Nullable(Of Decimal)
Public Property Options_Category_ID() As System.Nullable(Of Decimal)
	Get
           ' Returns the same nullable value either way; an ID with no value comes back as
           ' Nothing.
           Return If(m_Options_Category_ID.HasValue, m_Options_Category_ID.Value, CType(Nothing, System.Nullable(Of Decimal)))
	End Get
	Set(ByVal value As System.Nullable(Of Decimal))
	' Same three-way change test as the string setters, with HasValue in place of the empty
	' checks: Nothing to 5 notifies, 5 to 6 notifies, and 5 to 5.00 counts as equal, so nothing
	' happens.
	If (value.HasValue And Not m_Options_Category_ID.HasValue) Then
		m_Options_Category_ID = value
		NotifyPropertyChanged("Options_Category_ID")
	ElseIf (m_Options_Category_ID.HasValue And Not value.HasValue) Then
		m_Options_Category_ID = value
		NotifyPropertyChanged("Options_Category_ID")
	ElseIf (value.HasValue AndAlso m_Options_Category_ID.HasValue) AndAlso Not value.Equals(m_Options_Category_ID) Then
		m_Options_Category_ID = value
		NotifyPropertyChanged("Options_Category_ID")
	End If
	End Set
End Property
Private m_Name_TX As String
Public Property Name_TX() As String
Get
	Return m_Name_TX
End Get
Set(ByVal value As String)
	If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX)) Then
	   m_Name_TX = value
	   NotifyPropertyChanged("Name_TX")
       ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value)) Then
           m_Name_TX = value
           NotifyPropertyChanged("Name_TX")
	ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX)) AndAlso Not value.Equals(m_Name_TX) Then
		m_Name_TX = value
		NotifyPropertyChanged("Name_TX")
	End If
End Set
End Property
Private m_Creat_DT As System.Nullable(Of DateTime)
Public Property Creat_DT() As System.Nullable(Of DateTime)
	Get
           Return If(m_Creat_DT.HasValue, m_Creat_DT.Value, CType(Nothing, System.Nullable(Of DateTime)))
	End Get
	Set(ByVal value As System.Nullable(Of DateTime))
	' Same change rules as Options_Category_ID; an identical timestamp neither stores nor
	' notifies.
	If (value.HasValue And Not m_Creat_DT.HasValue) Then
		m_Creat_DT = value
		NotifyPropertyChanged("Creat_DT")
	ElseIf (m_Creat_DT.HasValue And Not value.HasValue) Then
		m_Creat_DT = value
		NotifyPropertyChanged("Creat_DT")
	ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue) AndAlso Not value.Equals(m_Creat_DT) Then
		m_Creat_DT = value
		NotifyPropertyChanged("Creat_DT")
	End If
	End Set
End Property
Private m_Creat_BY As String
Public Property Creat_BY() As String
Get
	Return m_Creat_BY
End Get
Set(ByVal value As String)
	If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY)) Then
	   m_Creat_BY = value
	   NotifyPropertyChanged("Creat_BY")
       ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value)) Then
           m_Creat_BY = value
           NotifyPropertyChanged("Creat_BY")
	ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso Not value.Equals(m_Creat_BY) Then
		m_Creat_BY = value
		NotifyPropertyChanged("Creat_BY")
	End If
End Set
End Property
Private m_Mod_DT As System.Nullable(Of DateTime)
Public Property Mod_DT() As System.Nullable(Of DateTime)
	Get
           Return If(m_Mod_DT.HasValue, m_Mod_DT.Value, CType(Nothing, System.Nullable(Of DateTime)))
	End Get
	Set(ByVal value As System.Nullable(Of DateTime))
	If (value.HasValue And Not m_Mod_DT.HasValue) Then
		m_Mod_DT = value
		NotifyPropertyChanged("Mod_DT")
	ElseIf (m_Mod_DT.HasValue And Not value.HasValue) Then
		m_Mod_DT = value
		NotifyPropertyChanged("Mod_DT")
	ElseIf (value.HasValue AndAlso m_Mod_DT.HasValue) AndAlso Not value.Equals(m_Mod_DT) Then
		m_Mod_DT = value
		NotifyPropertyChanged("Mod_DT")
	End If
	End Set
End Property
Private m_Mod_BY As String
Public Property Mod_BY() As String
Get
	Return m_Mod_BY
End Get
Set(ByVal value As String)
	If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY)) Then
	   m_Mod_BY = value
	   NotifyPropertyChanged("Mod_BY")
       ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value)) Then
           m_Mod_BY = value
           NotifyPropertyChanged("Mod_BY")
	ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso Not value.Equals(m_Mod_BY) Then
		m_Mod_BY = value
		NotifyPropertyChanged("Mod_BY")
	End If
End Set
End Property
Private m_Activ_YN As String
Public Property Activ_YN() As String
Get
	Return m_Activ_YN
End Get
Set(ByVal value As String)
	If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN)) Then
	   m_Activ_YN = value
	   NotifyPropertyChanged("Activ_YN")
       ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value)) Then
           m_Activ_YN = value
           NotifyPropertyChanged("Activ_YN")
	ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso Not value.Equals(m_Activ_YN) Then
		m_Activ_YN = value
		NotifyPropertyChanged("Activ_YN")
	End If
End Set
End Property
Private m_Store_ID As System.Nullable(Of Decimal)
Public Property Store_ID() As System.Nullable(Of Decimal)
	Get
           Return If(m_Store_ID.HasValue, m_Store_ID.Value, CType(Nothing, System.Nullable(Of Decimal)))
	End Get
	Set(ByVal value As System.Nullable(Of Decimal))
	If (value.HasValue And Not m_Store_ID.HasValue) Then
		m_Store_ID = value
		NotifyPropertyChanged("Store_ID")
	ElseIf (m_Store_ID.HasValue And Not value.HasValue) Then
		m_Store_ID = value
		NotifyPropertyChanged("Store_ID")
	ElseIf (value.HasValue AndAlso m_Store_ID.HasValue) AndAlso Not value.Equals(m_Store_ID) Then
		m_Store_ID = value
		NotifyPropertyChanged("Store_ID")
	End If
	End Set
End Property
Private m_Show_On_POS_YN As String
Public Property Show_On_POS_YN() As String
Get
	Return m_Show_On_POS_YN
End Get
Set(ByVal value As String)
	If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Show_On_POS_YN)) Then
	   m_Show_On_POS_YN = value
	   NotifyPropertyChanged("Show_On_POS_YN")
       ElseIf (Not String.IsNullOrEmpty(m_Show_On_POS_YN) And String.IsNullOrEmpty(value)) Then
           m_Show_On_POS_YN = value
           NotifyPropertyChanged("Show_On_POS_YN")
	ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Show_On_POS_YN)) AndAlso Not value.Equals(m_Show_On_POS_YN) Then
		m_Show_On_POS_YN = value
		NotifyPropertyChanged("Show_On_POS_YN")
	End If
End Set
End Property

   ''' <summary>
   ''' Edit snapshot written by BeginEdit and read back by CancelEdit; it also covers the two flag
   ''' properties.
   ''' </summary>
   Private m_OldOptions_Category_ID As System.Nullable(Of Decimal)
   Private m_OldName_TX As String
   Private m_OldCreat_DT As System.Nullable(Of DateTime)
   Private m_OldCreat_BY As String
   Private m_OldMod_DT As System.Nullable(Of DateTime)
   Private m_OldMod_BY As String
   Private m_OldActiv_YN As String
   Private m_OldStore_ID As System.Nullable(Of Decimal)
   Private m_OldShow_On_POS_YN As String
   Private m_OldRequired_YN As String
   Private m_OldMultiSelect_YN As String

   ''' <summary>
   ''' Baseline from the last AcceptChanges, exposed read-only through the Original* properties
   ''' below.
   ''' </summary>
   Private m_OrgOptions_Category_ID As System.Nullable(Of Decimal)
   Private m_OrgName_TX As String
   Private m_OrgCreat_DT As System.Nullable(Of DateTime)
   Private m_OrgCreat_BY As String
   Private m_OrgMod_DT As System.Nullable(Of DateTime)
   Private m_OrgMod_BY As String
   Private m_OrgActiv_YN As String
   Private m_OrgStore_ID As System.Nullable(Of Decimal)
   Private m_OrgShow_On_POS_YN As String

   Public ReadOnly Property OriginalOptions_Category_ID() As System.Nullable(Of Decimal)
       Get
           Return m_OrgOptions_Category_ID
       End Get
   End Property

   Public ReadOnly Property OriginalName_TX() As String
       Get
           Return m_OrgName_TX
       End Get
   End Property

   Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
       Get
           Return m_OrgCreat_DT
       End Get
   End Property

   Public ReadOnly Property OriginalCreat_BY() As String
       Get
           Return m_OrgCreat_BY
       End Get
   End Property

   Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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

   Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
       Get
           Return m_OrgStore_ID
       End Get
   End Property

   Public ReadOnly Property OriginalShow_On_POS_YN() As String
       Get
           Return m_OrgShow_On_POS_YN
       End Get
   End Property

   ''' <summary>
   ''' Boxes the nullable ID, so a record without an ID reports Nothing.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
       Get
           Return Options_Category_ID
       End Get
   End Property


   ''' <summary>
   ''' Defaults to accepting the loaded values as the new baseline.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoOptionsCategory)
       LoadDataFromDto(dto, True)
   End Sub

   ''' <summary>
   ''' Assignments pass through the setters between StartDataLoad and EndDataLoad, so the setters'
   ''' change rules apply to dto values, for example an empty dto Name_TX leaves a Nothing field as
   ''' Nothing. When Accept is True, the loaded values become the Original* baseline before the
   ''' child dtos are loaded.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoOptionsCategory, ByVal Accept As Boolean)
       StartDataLoad()
       m_Dto = dto
       DtoGUID = dto.DtoGUID
       IsDeleted = dto.IsDeleted
       Options_Category_ID = dto.Options_Category_ID
       Name_TX = dto.Name_TX
       Creat_DT = dto.Creat_DT
       Creat_BY = dto.Creat_BY
       Mod_DT = dto.Mod_DT
       Mod_BY = dto.Mod_BY
       Activ_YN = dto.Activ_YN
       Store_ID = dto.Store_ID
       Show_On_POS_YN = dto.Show_On_POS_YN

       EndDataLoad()
       If Accept Then
           Me.AcceptChanges()
       End If
       LoadDataInChildDtos()
   End Sub

   ''' <summary>
   ''' Builds a new dto on every call and keeps it in m_Dto.
   ''' </summary>
   Public Function GetDto() As dtoOptionsCategory
       m_Dto = New dtoOptionsCategory()
       m_Dto.DtoGUID = DtoGUID
       m_Dto.IsDeleted = Me.IsDeleted
       ' IsInserted takes precedence: an inserted record that also has changes is sent with
       ' IsInserted set and HasChanges not set here.
       If IsInserted Then
           m_Dto.IsInserted = True
       ElseIf HasChanges Then
           m_Dto.HasChanges = True
       End If
       m_Dto.Options_Category_ID = Options_Category_ID
       m_Dto.Name_TX = Name_TX
       m_Dto.Creat_DT = Creat_DT
       m_Dto.Creat_BY = Creat_BY
       m_Dto.Mod_DT = Mod_DT
       m_Dto.Mod_BY = Mod_BY
       m_Dto.Activ_YN = Activ_YN
       m_Dto.Store_ID = Store_ID
       m_Dto.Show_On_POS_YN = Show_On_POS_YN

       ' Child dtos are gathered after the scalar fields, into the m_Dto just built.
       GetChildDtos()
       Return m_Dto
   End Function

   ''' <summary>
   ''' The copy gets a fresh DtoGUID and the nine mapped fields through its setters, after its own
   ''' constructor has run LoadNew. The edit snapshot and the Original* values are not carried over.
   ''' </summary>
   Public Function GetClone() As OptionsCategory

       Dim bizObj As New OptionsCategory With {.DtoGUID = Guid.NewGuid(), .Options_Category_ID = Options_Category_ID, .Name_TX = Name_TX, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Store_ID = Store_ID, .Show_On_POS_YN = Show_On_POS_YN}
       Return bizObj
   End Function
End Class
