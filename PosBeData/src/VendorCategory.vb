' Holds a category record of a code, a name, create and modify stamps and a flag string, and moves
' it to and from a dtoVendorCategory. Each value lives in three copies: the current field, an Old
' copy that BeginEdit saves and CancelEdit restores, and an Org copy that AcceptChanges sets as
' the baseline behind the Original properties. LoadDataFromDto fills the current values through
' the property setters between the base StartDataLoad and EndDataLoad calls and by default accepts
' them, then loads child dtos. GetDto builds a new dto flagged as inserted or changed, and
' GetClone copies the seven values into a fresh object.
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

Public Class VendorCategory
	Inherits BaseBizDataObject

	''' <summary>
	''' Identity carried with the dto; LoadDataFromDto copies it in and GetDto copies it out.
	''' </summary>
	Private m_DtoGUID As Guid
       ''' <summary>
       ''' Last dto loaded or built; GetDto replaces it with a new instance on every call.
       ''' </summary>
       Private m_Dto As PosCommon.dtoVendorCategory
       Private m_Category_CD As String
       Private m_Name_TX As String
       Private m_Creat_DT As Nullable(Of DateTime)
       Private m_Creat_BY As String
       Private m_Mod_DT As Nullable(Of DateTime)
       Private m_Mod_BY As String
       Private m_Activ_YN As String
       ''' <summary>
       ''' Edit buffer: written only by the first BeginEdit of an edit and read back by CancelEdit.
       ''' </summary>
       Private m_OldCategory_CD As String
       Private m_OldName_TX As String
       Private m_OldCreat_DT As Nullable(Of DateTime)
       Private m_OldCreat_BY As String
       Private m_OldMod_DT As Nullable(Of DateTime)
       Private m_OldMod_BY As String
       Private m_OldActiv_YN As String
       ''' <summary>
       ''' Baseline as of the last AcceptChanges, exposed through the Original properties and
       ''' written only there.
       ''' </summary>
       Private m_OrgCategory_CD As String
	Private m_OrgName_TX As String
	Private m_OrgCreat_DT As Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
       ''' <summary>
       ''' Friend so the owning collection can set it directly; CancelEdit uses it to remove a new
       ''' object from that list.
       ''' </summary>
       Friend m_ParentList As VendorCategoryCollection

       Public Sub New()
           MyBase.new()
           LoadNew()
       End Sub

       ''' <summary>
       ''' Writes the fields directly, so no change notice is raised, LoadNew is not called, DtoGUID
       ''' is not assigned, and the Org values stay Nothing until AcceptChanges runs.
       ''' </summary>
       Public Sub New(
               ByVal nCategory_CD As String, _
               ByVal nName_TX As String, _
               ByVal nCreat_DT As Nullable(Of DateTime), _
               ByVal nCreat_BY As String, _
               ByVal nMod_DT As Nullable(Of DateTime), _
               ByVal nMod_BY As String, _
               ByVal nActiv_YN As String _
           )
           MyBase.new()

           m_Category_CD = nCategory_CD
           m_Name_TX = nName_TX
           m_Creat_DT = nCreat_DT
           m_Creat_BY = nCreat_BY
           m_Mod_DT = nMod_DT
           m_Mod_BY = nMod_BY
           m_Activ_YN = nActiv_YN

       End Sub

       Public Property ParentList() As VendorCategoryCollection
           Get
               Return m_ParentList
           End Get
           Set(ByVal Value As VendorCategoryCollection)
               m_ParentList = Value
           End Set
       End Property

       Public Overrides Sub AcceptChanges()

		' Current values become the baseline before the base class runs its own accept step, so
		' each Original property then equals its current property.
		m_OrgCategory_CD = m_Category_CD
		m_OrgName_TX = m_Name_TX
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN

		MyBase.AcceptChanges()
	End Sub

       Public Overrides Sub BeginEdit()
           ' A second BeginEdit while editing keeps the first snapshot, so CancelEdit always
           ' returns to the values from before the edit opened.
           If m_Editing = False Then
               m_OldCategory_CD = m_Category_CD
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
		' Restores the fields directly, not through the setters, so listeners get no
		' property-changed notice for the rollback.
		If m_Editing = True Then
               m_Category_CD = m_OldCategory_CD
               m_Name_TX = m_OldName_TX
               m_Creat_DT = m_OldCreat_DT
               m_Creat_BY = m_OldCreat_BY
               m_Mod_DT = m_OldMod_DT
               m_Mod_BY = m_OldMod_BY
               m_Activ_YN = m_OldActiv_YN
           End If
           ' Runs even when no edit was open: a new object that has a parent list takes itself out
           ' of that list.
           If m_NewObject And Not m_ParentList Is Nothing Then
               m_ParentList.Remove(Me)
           End If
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

       ''' <summary>
       ''' Category_CD is the key returned by PkId, so changing it here changes the object's key.
       ''' </summary>
       Public Property Category_CD() As String
           Get
               Return m_Category_CD
           End Get
           Set(ByVal Value As String)
               ' Null and empty count as one blank: an empty string over Nothing leaves Nothing,
               ' and Nothing over an empty string leaves the empty string. A blank over a
               ' non-blank is stored, and the last check uses case-sensitive Equals, so A01 over
               ' a01 raises a change.
               If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_CD) Then
                   m_Category_CD = Value
                   NotifyPropertyChanged("Category_CD")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(m_Category_CD) And String.IsNullOrEmpty(Value) Then
                   m_Category_CD = Value
                   NotifyPropertyChanged("Category_CD")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(Value) _
                               AndAlso Not String.IsNullOrEmpty(m_Category_CD) _
                               AndAlso Not Value.Equals(m_Category_CD) Then
                   m_Category_CD = Value
                   NotifyPropertyChanged("Category_CD")
                   Exit Property
               End If
           End Set
       End Property

       Public Property Name_TX() As String
           Get
               Return m_Name_TX
           End Get
           Set(ByVal Value As String)
               ' Same blank and case rules as Category_CD: any non-blank name that differs by even
               ' one character's case raises a change.
               If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                   m_Name_TX = Value
                   NotifyPropertyChanged("Name_TX")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                   m_Name_TX = Value
                   NotifyPropertyChanged("Name_TX")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(Value) _
                               AndAlso Not String.IsNullOrEmpty(m_Name_TX) _
                               AndAlso Not Value.Equals(m_Name_TX) Then
                   m_Name_TX = Value
                   NotifyPropertyChanged("Name_TX")
                   Exit Property
               End If
           End Set
       End Property

       Public Property Creat_DT() As Nullable(Of DateTime)
           Get
               ' A null field gives Nothing; otherwise an equal copy of the stored DateTime.
               If Not m_Creat_DT.HasValue Then Return Nothing
			Return New Nullable(Of DateTime)(m_Creat_DT.Value)
           End Get
           Set(ByVal Value As Nullable(Of DateTime))
               ' Changes are null to value, value to null, or value to a different value. DateTime
               ' Equals compares ticks only, so a new value with the same ticks but a different
               ' Kind counts as unchanged and the stored Kind is kept.
               If Value.HasValue And Not m_Creat_DT.HasValue Then
                   m_Creat_DT = Value
                   NotifyPropertyChanged("Creat_DT")
                   Exit Property
               End If
               If m_Creat_DT.HasValue And Not Value.HasValue Then
                   m_Creat_DT = Value
                   NotifyPropertyChanged("Creat_DT")
                   Exit Property
               End If
               If Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                   m_Creat_DT = Value
                   NotifyPropertyChanged("Creat_DT")
                   Exit Property
               End If
           End Set
       End Property

       Public Property Creat_BY() As String
           Get
               Return m_Creat_BY
           End Get
           Set(ByVal Value As String)
               ' Same blank rules as Category_CD: clearing to Nothing or an empty string is stored
               ' only when a non-blank value was present.
               If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                   m_Creat_BY = Value
                   NotifyPropertyChanged("Creat_BY")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                   m_Creat_BY = Value
                   NotifyPropertyChanged("Creat_BY")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(Value) _
                               AndAlso Not String.IsNullOrEmpty(m_Creat_BY) _
                               AndAlso Not Value.Equals(m_Creat_BY) Then
                   m_Creat_BY = Value
                   NotifyPropertyChanged("Creat_BY")
                   Exit Property
               End If
           End Set
       End Property

       ''' <summary>
       ''' Same rules as Creat_DT; the setter does not compare Mod_DT with Creat_DT, so any order of
       ''' the two is accepted.
       ''' </summary>
       Public Property Mod_DT() As Nullable(Of DateTime)
           Get
               If Not m_Mod_DT.HasValue Then Return Nothing
			Return New Nullable(Of DateTime)(m_Mod_DT.Value)
           End Get
           Set(ByVal Value As Nullable(Of DateTime))
               If Value.HasValue And Not m_Mod_DT.HasValue Then
                   m_Mod_DT = Value
                   NotifyPropertyChanged("Mod_DT")
                   Exit Property
               End If
               If m_Mod_DT.HasValue And Not Value.HasValue Then
                   m_Mod_DT = Value
                   NotifyPropertyChanged("Mod_DT")
                   Exit Property
               End If
               If Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                   m_Mod_DT = Value
                   NotifyPropertyChanged("Mod_DT")
                   Exit Property
               End If
           End Set
       End Property

       Public Property Mod_BY() As String
           Get
               Return m_Mod_BY
           End Get
           Set(ByVal Value As String)
               ' Same blank and case-sensitive rules as Category_CD.
               If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                   m_Mod_BY = Value
                   NotifyPropertyChanged("Mod_BY")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                   m_Mod_BY = Value
                   NotifyPropertyChanged("Mod_BY")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(Value) _
                               AndAlso Not String.IsNullOrEmpty(m_Mod_BY) _
                               AndAlso Not Value.Equals(m_Mod_BY) Then
                   m_Mod_BY = Value
                   NotifyPropertyChanged("Mod_BY")
                   Exit Property
               End If
           End Set
       End Property

       Public Property Activ_YN() As String
           Get
               Return m_Activ_YN
           End Get
           Set(ByVal Value As String)
               ' Any string is accepted here; the setter applies only the same blank and
               ' case-sensitive change rules as the other string properties.
               If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                   m_Activ_YN = Value
                   NotifyPropertyChanged("Activ_YN")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                   m_Activ_YN = Value
                   NotifyPropertyChanged("Activ_YN")
                   Exit Property
               End If
               If Not String.IsNullOrEmpty(Value) _
                               AndAlso Not String.IsNullOrEmpty(m_Activ_YN) _
                               AndAlso Not Value.Equals(m_Activ_YN) Then
                   m_Activ_YN = Value
                   NotifyPropertyChanged("Activ_YN")
                   Exit Property
               End If
           End Set
       End Property

       ''' <summary>
       ''' These reflect the last AcceptChanges, not the last BeginEdit, and are Nothing until one
       ''' has run.
       ''' </summary>
       Public ReadOnly Property OriginalCategory_CD() As String
		Get
			Return m_OrgCategory_CD
		End Get
	End Property
	
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property
	
	Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	
	Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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
       ''' A record whose Category_CD is blank has a blank key.
       ''' </summary>
       Public Overrides ReadOnly Property PkId() As Object
           Get
               Return Me.Category_CD
           End Get
       End Property

       ''' <summary>
       ''' Loading without a flag accepts the loaded values.
       ''' </summary>
       Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorCategory)
           LoadDataFromDto(dto, True)
       End Sub

       ''' <summary>
       ''' The setters' change rules apply to each loaded value, so a dto holding an empty Name_TX
       ''' loaded over Nothing leaves Nothing. StartDataLoad and EndDataLoad bracket the assignments
       ''' in the base class.
       ''' </summary>
       Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorCategory, ByVal [Accept] As Boolean)
           Call MyBase.StartDataLoad()
		m_Dto = dto
           DtoGUID = dto.DtoGUID
           IsDeleted = dto.IsDeleted
           Category_CD = dto.Category_CD
           Name_TX = dto.Name_TX
           Creat_DT = dto.Creat_DT
           Creat_BY = dto.Creat_BY
           Mod_DT = dto.Mod_DT
           Mod_BY = dto.Mod_BY
           Activ_YN = dto.Activ_YN
           Call MyBase.EndDataLoad()
           ' With Accept, the loaded values become the Org baseline before child dtos load; with
           ' False the Original properties keep the earlier baseline.
           If [Accept] Then Call AcceptChanges()
           LoadDataInChildDtos()
       End Sub

       Public Function GetDto() As PosCommon.dtoVendorCategory
           ' A new dto on every call, so a dto returned earlier is not altered by later calls.
           m_Dto = New PosCommon.dtoVendorCategory()
           m_Dto.DtoGUID = Me.DtoGUID
           m_Dto.IsDeleted = IsDeleted
           ' IsInserted takes precedence: an inserted object sets only IsInserted and leaves the
           ' dto's HasChanges unset even when it has changes.
           If Me.IsInserted Then
               m_Dto.IsInserted = True
           Else
               If Me.HasChanges Then
                   m_Dto.HasChanges = True
               End If
           End If
           m_Dto.Category_CD = Me.Category_CD
           m_Dto.Name_TX = Me.Name_TX
           m_Dto.Creat_DT = Me.Creat_DT
           m_Dto.Creat_BY = Me.Creat_BY
           m_Dto.Mod_DT = Me.Mod_DT
           m_Dto.Mod_BY = Me.Mod_BY
           m_Dto.Activ_YN = Me.Activ_YN
           ' Child dtos are gathered after all seven values are on m_Dto.
           GetChildDtos
           Return m_Dto
       End Function

       Public Function GetClone() As VendorCategory
           ' Values pass through the setters of a new object, so the same blank rules apply;
           ' DtoGUID, IsDeleted, the originals and the parent list are not copied.
           Dim retObj As New VendorCategory()
           retObj.Category_CD = Me.Category_CD
           retObj.Name_TX = Me.Name_TX
           retObj.Creat_DT = Me.Creat_DT
           retObj.Creat_BY = Me.Creat_BY
           retObj.Mod_DT = Me.Mod_DT
           retObj.Mod_BY = Me.Mod_BY
           retObj.Activ_YN = Me.Activ_YN
           Return retObj
       End Function

   End Class
