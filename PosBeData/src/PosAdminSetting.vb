' Holds one settings record of twelve column values, raises a change notification from each
' property setter, and moves its data to and from dtoPosAdminSetting. Data comes in through
' LoadDataFromDto, which fills the properties between StartDataLoad and EndDataLoad and by default
' calls AcceptChanges. Data goes out through GetDto, which also flags the DTO as inserted or
' changed. The object keeps three copies of the columns: the live fields, an edit snapshot that
' BeginEdit takes and CancelEdit restores, and an accepted baseline that AcceptChanges sets and
' the Original properties expose. Validate compares against that baseline to decide whether a
' changed Value_TX must be encrypted.
Imports GalriVik
Imports PosCommon

Partial Public Class PosAdminSetting
    Inherits BaseBizDataObject

	''' <summary>
	''' Identity passed to and from the DTO. GetClone gives each clone a new one, so a clone never
	''' shares this value with its source.
	''' </summary>
	Private m_DtoGUID As Guid

	''' <summary>
	''' The last DTO loaded or built. GetDto replaces it with a new instance on every call.
	''' </summary>
	Private m_Dto As dtoPosAdminSetting
	''' <summary>
	''' Live column values. The properties read and write them, while the parameterized constructor
	''' and CancelEdit write them directly with no change notification.
	''' </summary>
	Private m_Setting_ID as Nullable(Of Decimal)
	Private m_Name_TX as String
	Private m_Value_TX as String
	Private m_Store_ID as Nullable(Of Decimal)
	Private m_Reg_No_NR as Nullable(Of Decimal)
	Private m_Encrypt_YN as String
	Private m_Creat_DT as Nullable(Of DateTime)
	Private m_Creat_BY as String
	Private m_Mod_DT as Nullable(Of DateTime)
	Private m_Mod_BY as String
	Private m_Activ_YN as String
	Private m_Ref_POS_Settings_Type_CD as String
	''' <summary>
	''' Edit snapshot. BeginEdit fills it and only CancelEdit reads it back.
	''' </summary>
	Private m_OldSetting_ID as Nullable(Of Decimal)
	Private m_OldName_TX as String
	Private m_OldValue_TX as String
	Private m_OldStore_ID as Nullable(Of Decimal)
	Private m_OldReg_No_NR as Nullable(Of Decimal)
	Private m_OldEncrypt_YN as String
	Private m_OldCreat_DT as Nullable(Of DateTime)
	Private m_OldCreat_BY as String
	Private m_OldMod_DT as Nullable(Of DateTime)
	Private m_OldMod_BY as String
	Private m_OldActiv_YN as String
	Private m_OldRef_POS_Settings_Type_CD as String
	''' <summary>
	''' Accepted baseline. It is set only by AcceptChanges, so it stays Nothing on an object that
	''' has never been accepted, including one built by either constructor or by GetClone.
	''' </summary>
	Private m_OrgSetting_ID as Nullable(Of Decimal)
	Private m_OrgName_TX as String
	Private m_OrgValue_TX as String
	Private m_OrgStore_ID as Nullable(Of Decimal)
	Private m_OrgReg_No_NR as Nullable(Of Decimal)
	Private m_OrgEncrypt_YN as String
	Private m_OrgCreat_DT as Nullable(Of DateTime)
	Private m_OrgCreat_BY as String
	Private m_OrgMod_DT as Nullable(Of DateTime)
	Private m_OrgMod_BY as String
	Private m_OrgActiv_YN as String
	Private m_OrgRef_POS_Settings_Type_CD as String
    ''' <summary>
    ''' The collection this object sits in. CancelEdit uses it to drop a new object that is
    ''' cancelled.
    ''' </summary>
    Friend m_ParentList As PosAdminSettingCollection

        ''' <summary>
        ''' Runs the base validation first, then encrypts Value_TX in place when the record is
        ''' marked for encryption.
        ''' </summary>
        Protected Overrides Sub Validate(prop As String)
            MyBase.Validate(prop)

            ' Runs only when Encrypt_YN is exactly "Y" (the test is case-sensitive) and Value_TX
            ' is non-empty and differs from the accepted baseline. For example, with baseline
            ' "abc" and value "abc" nothing happens, but a new value "xyz" is checked. Because
            ' VB's = treats Nothing and "" as equal, an empty baseline counts as a difference for
            ' any non-empty value.
            If (prop = "Encrypt_YN" Or prop = "Value_TX") AndAlso (Encrypt_YN = "Y" And Not OriginalValue_TX = Value_TX And Not String.IsNullOrEmpty(Value_TX)) Then
                Dim objES As New DataSecurity
                Try
                    ' The decrypt attempt serves only as a test. If it succeeds, the value is left
                    ' exactly as it is.
                    objES.DecryptData(Value_TX)
                Catch ex As Exception
                    Dim s As String = Value_TX
                    ' A value that fails to decrypt is encrypted and written to the backing field
                    ' rather than the property, so the setter's change notification is not raised
                    ' for the encrypted text.
                    m_Value_TX = objES.EncryptData(s)
                End Try
            End If
        End Sub

        ''' <summary>
        ''' Both defaults go through the setters, so each raises a notification if the field held a
        ''' different value.
        ''' </summary>
        Public Overrides Sub LoadDefaults()
            MyBase.LoadDefaults()
            Activ_YN = "Y"
            Encrypt_YN = "N"
        End Sub

        ''' <summary>
        ''' Unlike the parameterized constructor, this one runs LoadNew.
        ''' </summary>
        Public Sub New()
            LoadNew()
        End Sub

	''' <summary>
	''' Fills the fields directly: no setter logic, no notifications, no LoadNew, and no baseline
	''' until AcceptChanges is called.
	''' </summary>
	Public Sub New(ByVal nSetting_ID as Nullable(Of Decimal), ByVal nName_TX as String, ByVal nValue_TX as String, ByVal nStore_ID as Nullable(Of Decimal), ByVal nReg_No_NR as Nullable(Of Decimal), ByVal nEncrypt_YN as String, ByVal nCreat_DT as Nullable(Of DateTime), ByVal nCreat_BY as String, ByVal nMod_DT as Nullable(Of DateTime), ByVal nMod_BY as String, ByVal nActiv_YN as String, ByVal nRef_POS_Settings_Type_CD as String)
		m_Setting_ID = nSetting_ID
		m_Name_TX = nName_TX
		m_Value_TX = nValue_TX
		m_Store_ID = nStore_ID
		m_Reg_No_NR = nReg_No_NR
		m_Encrypt_YN = nEncrypt_YN
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Ref_POS_Settings_Type_CD = nRef_POS_Settings_Type_CD
    End Sub
    Public Property ParentList As PosAdminSettingCollection
        Get
            Return m_ParentList
        End Get
        Set(value As PosAdminSettingCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the new baseline that the Original properties and Validate compare
    ''' against, then lets the base class finish its own bookkeeping.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgSetting_ID = m_Setting_ID
        m_OrgName_TX = m_Name_TX
        m_OrgValue_TX = m_Value_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgReg_No_NR = m_Reg_No_NR
        m_OrgEncrypt_YN = m_Encrypt_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_POS_Settings_Type_CD = m_Ref_POS_Settings_Type_CD

        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The snapshot is taken only on the first call. A second BeginEdit before CancelEdit keeps the
    ''' earlier snapshot, so a cancel returns to the state before the first BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldSetting_ID = m_Setting_ID
            m_OldName_TX = m_Name_TX
            m_OldValue_TX = m_Value_TX
            m_OldStore_ID = m_Store_ID
            m_OldReg_No_NR = m_Reg_No_NR
            m_OldEncrypt_YN = m_Encrypt_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldRef_POS_Settings_Type_CD = m_Ref_POS_Settings_Type_CD
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot straight into the fields, so bound listeners get no change
    ''' notifications for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Setting_ID = m_OldSetting_ID
            m_Name_TX = m_OldName_TX
            m_Value_TX = m_OldValue_TX
            m_Store_ID = m_OldStore_ID
            m_Reg_No_NR = m_OldReg_No_NR
            m_Encrypt_YN = m_OldEncrypt_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Ref_POS_Settings_Type_CD = m_OldRef_POS_Settings_Type_CD
        End If
        ' Runs whether or not an edit was in progress. A new object that has a parent list is
        ' removed from it on any cancel.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

	Public Property DtoGUID As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property
	
	''' <summary>
	''' Getter: an empty Nullable returns Nothing, and otherwise the value is returned and
	''' re-wrapped, giving the same result as the field.
	''' </summary>
	Public Property Setting_ID as Nullable(Of Decimal)
		Get
			If Not m_Setting_ID.HasValue Then
				Return Nothing			
			Else
				Return m_Setting_ID.Value 
			End If
		End Get
		Set(ByVal Value as Nullable(Of Decimal))
			' The three branches cover empty to value, value to empty, and value to a different
			' value, so setting an equal value neither writes nor notifies. Decimal equality
			' ignores scale: with 1.0 stored, assigning 1.00 counts as equal and raises nothing.
			If Value.HasValue And Not m_Setting_ID.HasValue Then
				m_Setting_ID = Value
				NotifyPropertyChanged("Setting_ID")
			ElseIf m_Setting_ID.HasValue And Not Value.HasValue Then
				m_Setting_ID = Value
				NotifyPropertyChanged("Setting_ID")
			ElseIf Value.HasValue AndAlso m_Setting_ID.HasValue AndAlso Not Value.Equals(m_Setting_ID) Then
				m_Setting_ID = Value
				NotifyPropertyChanged("Setting_ID")
			End If
		End Set
	End Property
	
	Public Property Name_TX as String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value as String)
			' Nothing and "" are treated as the same empty state. For example, with "" stored,
			' assigning Nothing matches no branch, so the field keeps "" and no notification
			' fires. Non-empty values are compared with String.Equals, which is ordinal and
			' case-sensitive, so "y" replacing "Y" counts as a change.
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
	
	Public Property Value_TX as String
		Get
			Return m_Value_TX
		End Get
		Set(ByVal Value as String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Value_TX) Then
				m_Value_TX = Value
				NotifyPropertyChanged("Value_TX")
			ElseIf Not String.IsNullOrEmpty(m_Value_TX) And String.IsNullOrEmpty(Value) Then
				m_Value_TX = Value
				NotifyPropertyChanged("Value_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Value_TX) AndAlso Not Value.Equals(m_Value_TX) Then
				m_Value_TX = Value
				NotifyPropertyChanged("Value_TX")
			End If
		End Set
	End Property
	
	Public Property Store_ID as Nullable(Of Decimal)
		Get
			If Not m_Store_ID.HasValue Then
				Return Nothing			
			Else
				Return m_Store_ID.Value 
			End If
		End Get
		Set(ByVal Value as Nullable(Of Decimal))
			If Value.HasValue And Not m_Store_ID.HasValue Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property
	
	Public Property Reg_No_NR as Nullable(Of Decimal)
		Get
			If Not m_Reg_No_NR.HasValue Then
				Return Nothing			
			Else
				Return m_Reg_No_NR.Value 
			End If
		End Get
		Set(ByVal Value as Nullable(Of Decimal))
			If Value.HasValue And Not m_Reg_No_NR.HasValue Then
				m_Reg_No_NR = Value
				NotifyPropertyChanged("Reg_No_NR")
			ElseIf m_Reg_No_NR.HasValue And Not Value.HasValue Then
				m_Reg_No_NR = Value
				NotifyPropertyChanged("Reg_No_NR")
			ElseIf Value.HasValue AndAlso m_Reg_No_NR.HasValue AndAlso Not Value.Equals(m_Reg_No_NR) Then
				m_Reg_No_NR = Value
				NotifyPropertyChanged("Reg_No_NR")
			End If
		End Set
	End Property
	
	''' <summary>
	''' Only the exact string "Y" enables encryption in Validate. LoadDefaults starts new records at
	''' "N".
	''' </summary>
	Public Property Encrypt_YN as String
		Get
			Return m_Encrypt_YN
		End Get
		Set(ByVal Value as String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Encrypt_YN) Then
				m_Encrypt_YN = Value
				NotifyPropertyChanged("Encrypt_YN")
			ElseIf Not String.IsNullOrEmpty(m_Encrypt_YN) And String.IsNullOrEmpty(Value) Then
				m_Encrypt_YN = Value
				NotifyPropertyChanged("Encrypt_YN")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Encrypt_YN) AndAlso Not Value.Equals(m_Encrypt_YN) Then
				m_Encrypt_YN = Value
				NotifyPropertyChanged("Encrypt_YN")
			End If
		End Set
	End Property
	
	Public Property Creat_DT as Nullable(Of DateTime)
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing			
			Else
				Return m_Creat_DT.Value 
			End If
		End Get
		Set(ByVal Value as Nullable(Of DateTime))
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
	
	Public Property Creat_BY as String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value as String)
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
	
	Public Property Mod_DT as Nullable(Of DateTime)
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing			
			Else
				Return m_Mod_DT.Value 
			End If
		End Get
		Set(ByVal Value as Nullable(Of DateTime))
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
	
	Public Property Mod_BY as String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value as String)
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
	
	Public Property Activ_YN as String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value as String)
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
	
	Public Property Ref_POS_Settings_Type_CD as String
		Get
			Return m_Ref_POS_Settings_Type_CD
		End Get
		Set(ByVal Value as String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_POS_Settings_Type_CD) Then
				m_Ref_POS_Settings_Type_CD = Value
				NotifyPropertyChanged("Ref_POS_Settings_Type_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_POS_Settings_Type_CD) And String.IsNullOrEmpty(Value) Then
				m_Ref_POS_Settings_Type_CD = Value
				NotifyPropertyChanged("Ref_POS_Settings_Type_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_POS_Settings_Type_CD) AndAlso Not Value.Equals(m_Ref_POS_Settings_Type_CD) Then
				m_Ref_POS_Settings_Type_CD = Value
				NotifyPropertyChanged("Ref_POS_Settings_Type_CD")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The Original properties return the baseline from the last AcceptChanges, not the BeginEdit
	''' snapshot.
	''' </summary>
	Public ReadOnly Property OriginalSetting_ID() as Nullable(Of Decimal)
		Get
			Return m_OrgSetting_ID			
		End Get
	End Property
		
	Public ReadOnly Property OriginalName_TX() as String
		Get
			Return m_OrgName_TX			
		End Get
	End Property
		
	Public ReadOnly Property OriginalValue_TX() as String
		Get
			Return m_OrgValue_TX			
		End Get
	End Property
		
	Public ReadOnly Property OriginalStore_ID() as Nullable(Of Decimal)
		Get
			Return m_OrgStore_ID			
		End Get
	End Property
		
	Public ReadOnly Property OriginalReg_No_NR() as Nullable(Of Decimal)
		Get
			Return m_OrgReg_No_NR			
		End Get
	End Property
		
	Public ReadOnly Property OriginalEncrypt_YN() as String
		Get
			Return m_OrgEncrypt_YN			
		End Get
	End Property
		
	Public ReadOnly Property OriginalCreat_DT() as Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT			
		End Get
	End Property
		
	Public ReadOnly Property OriginalCreat_BY() as String
		Get
			Return m_OrgCreat_BY			
		End Get
	End Property
		
	Public ReadOnly Property OriginalMod_DT() as Nullable(Of DateTime)
		Get
			Return m_OrgMod_DT			
		End Get
	End Property
		
	Public ReadOnly Property OriginalMod_BY() as String
		Get
			Return m_OrgMod_BY			
		End Get
	End Property
		
	Public ReadOnly Property OriginalActiv_YN() as String
		Get
			Return m_OrgActiv_YN			
		End Get
	End Property
		
	Public ReadOnly Property OriginalRef_POS_Settings_Type_CD() as String
		Get
			Return m_OrgRef_POS_Settings_Type_CD			
		End Get
	End Property
		

    ''' <summary>
    ''' The key is Setting_ID, so it is Nothing until an ID has been assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
			Return Setting_ID
        End Get
    End Property
	
	''' <summary>
	''' This overload always accepts, so the loaded values become the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoPosAdminSetting)
		LoadDataFromDto(dto, True)
	End Sub
	
	''' <summary>
	''' Each value goes through its property setter, so the same equality rules apply. An incoming
	''' "" over a stored Nothing, for example, leaves Nothing in place. A Nothing dto throws at its
	''' first field read, after StartDataLoad has already run.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoPosAdminSetting, Accept As Boolean)
		StartDataLoad()
		m_Dto = dto
		
		DtoGUID = dto.DtoGUID		
		' The deleted flag is copied from the DTO. The insert and change flags are not read on
		' load.
		IsDeleted = dto.IsDeleted
		Setting_ID = dto.Setting_ID
		Name_TX = dto.Name_TX
		Value_TX = dto.Value_TX
		Store_ID = dto.Store_ID
		Reg_No_NR = dto.Reg_No_NR
		Encrypt_YN = dto.Encrypt_YN
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Ref_POS_Settings_Type_CD = dto.Ref_POS_Settings_Type_CD
		EndDataLoad()
		' Accepting after EndDataLoad makes the Original values equal the loaded ones, so
		' HasChanges-based saving and the Validate comparison start from the loaded data.
		If Accept Then AcceptChanges()
			
		' Child DTOs load after the parent's values and baseline are in place.
		LoadDataInChildDtos()
	End Sub

	''' <summary>
	''' Builds a new DTO on each call and stores it in m_Dto before returning it.
	''' </summary>
	Public Function GetDto() As dtoPosAdminSetting
		m_Dto = New dtoPosAdminSetting

		
		m_Dto.DtoGUID = DtoGUID
		
		m_Dto.IsDeleted = IsDeleted
		' Only one of the two flags is set, and IsInserted takes precedence: an inserted object
		' that was also edited is sent only as inserted.
		IF IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Setting_ID = Setting_ID
		m_Dto.Name_TX = Name_TX
		m_Dto.Value_TX = Value_TX
		m_Dto.Store_ID = Store_ID
		m_Dto.Reg_No_NR = Reg_No_NR
		m_Dto.Encrypt_YN = Encrypt_YN
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Ref_POS_Settings_Type_CD = Ref_POS_Settings_Type_CD

		' Runs after m_Dto already holds the new DTO with every column filled.
		GetChildDtos()
		Return m_Dto		
	End Function
	
    ''' <summary>
    ''' Returns an independent copy with a new DtoGUID. The copy starts from the parameterless
    ''' constructor and receives each value through its setter.
    ''' </summary>
    Public Function GetClone() As PosAdminSetting
		' Not copied: IsDeleted, ParentList and the accepted baseline. The clone's Original
		' properties therefore stay Nothing until it is accepted.
		Return New PosAdminSetting() With {
			.DtoGUID = Guid.NewGuid,
			.Setting_ID = Me.Setting_ID,
			.Name_TX = Me.Name_TX,
			.Value_TX = Me.Value_TX,
			.Store_ID = Me.Store_ID,
			.Reg_No_NR = Me.Reg_No_NR,
			.Encrypt_YN = Me.Encrypt_YN,
			.Creat_DT = Me.Creat_DT,
			.Creat_BY = Me.Creat_BY,
			.Mod_DT = Me.Mod_DT,
			.Mod_BY = Me.Mod_BY,
			.Activ_YN = Me.Activ_YN,
			.Ref_POS_Settings_Type_CD = Me.Ref_POS_Settings_Type_CD
		}
    End Function

End Class
