' Holds one UPC record as an editable business object with three copies of its ten fields: the
' current values, a pre-edit copy that BeginEdit fills and CancelEdit restores, and an accepted
' copy that AcceptChanges fills and the Original properties return. Each public setter stores a
' value and raises NotifyPropertyChanged only when it counts as a change under that setter's null
' or empty rules. Assigning ParentList copies that collection's connections onto the object, and
' cancelling an edit on a new object removes it from that collection.
Imports System.Collections.Generic
Imports GalriVik

Public Class LocalUPC
	Inherits BaseBizDataObject


#Region " Members "
	Private m_UPC_ID As Decimal?
	Private m_UPC_TX As String
	Private m_Item_ID As Decimal?
	Private m_Primary_YN As String
	Private m_Ref_UPC_CD As String
	Private m_Creat_DT As Date?
	Private m_Creat_BY As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Activ_YN As String

       ''' <summary>
       ''' Pre-edit copy taken by the first BeginEdit of an edit session, and read back only by
       ''' CancelEdit.
       ''' </summary>
       Private m_OldUPC_ID As Decimal?
       Private m_OldUPC_TX As String
       Private m_OldItem_ID As Decimal?
       Private m_OldPrimary_YN As String
       Private m_OldRef_UPC_CD As String
       Private m_OldCreat_DT As Date?
       Private m_OldCreat_BY As String
       Private m_OldMod_DT As Date?
       Private m_OldMod_BY As String
       Private m_OldActiv_YN As String


       ''' <summary>
       ''' Values as of the last AcceptChanges, exposed read-only through the Original properties so
       ''' callers can compare them with the current values.
       ''' </summary>
       Private m_OrgUPC_ID As Decimal?
	Private m_OrgUPC_TX As String
	Private m_OrgItem_ID As Decimal?
	Private m_OrgPrimary_YN As String
	Private m_OrgRef_UPC_CD As String
	Private m_OrgCreat_DT As Date?
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Date?
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String

       ''' <summary>
       ''' Assigning this field directly does not copy the connections that the ParentList setter
       ''' copies.
       ''' </summary>
       Friend m_ParentList As LocalUPCCollection

	#End Region

#Region " Constructors "
	Public Sub New()
		' The default constructor leaves setup to LoadNew from the base class, unlike the
		' field-by-field constructor below.
		LoadNew
	End Sub
	
	''' <summary>
	''' Fields are assigned directly, so no change notification is raised and neither the Old nor
	''' the Org copy is filled until BeginEdit or AcceptChanges runs.
	''' </summary>
	Public Sub New(ByVal nUPC_ID As Decimal?, ByVal nUPC_TX As String, ByVal nItem_ID As Decimal?, ByVal nPrimary_YN As String, ByVal nRef_UPC_CD As String, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nActiv_YN As String)
		m_UPC_ID = nUPC_ID
		m_UPC_TX = nUPC_TX
		m_Item_ID = nItem_ID
		m_Primary_YN = nPrimary_YN
		m_Ref_UPC_CD = nRef_UPC_CD
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
	End Sub

       Public Property ParentList As LocalUPCCollection
           Get
               Return m_ParentList
           End Get
           Set(value As LocalUPCCollection)
               m_ParentList = value
               ' The setter reads value.DBConn, so assigning Nothing throws a
               ' NullReferenceException after m_ParentList has already been cleared.
               Me.SetDBConn(value.DBConn)
               LocalSetDBConn(value.LocalDBConn)
           End Set
       End Property


       #End Region


	''' <summary>
	''' Makes the current values the new baseline for the Original properties before the base class
	''' runs its own accept logic.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgUPC_ID = m_UPC_ID
		m_OrgUPC_TX = m_UPC_TX
		m_OrgItem_ID = m_Item_ID
		m_OrgPrimary_YN = m_Primary_YN
		m_OrgRef_UPC_CD = m_Ref_UPC_CD
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		MyBase.AcceptChanges
	End Sub

	Public Overrides Sub BeginEdit()
		' The guard keeps the first snapshot when edits are nested. For example, with UPC_TX "A",
		' calling BeginEdit, setting "B", calling BeginEdit again and then CancelEdit restores
		' "A", not "B".
		If Not m_Editing Then
			m_OldUPC_ID = m_UPC_ID
			m_OldUPC_TX = m_UPC_TX
			m_OldItem_ID = m_Item_ID
			m_OldPrimary_YN = m_Primary_YN
			m_OldRef_UPC_CD = m_Ref_UPC_CD
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		' Values are restored into the fields directly, so a cancel raises no
		' NotifyPropertyChanged for the fields it reverts.
		If m_Editing Then
			m_UPC_ID = m_OldUPC_ID
			m_UPC_TX = m_OldUPC_TX
			m_Item_ID = m_OldItem_ID
			m_Primary_YN = m_OldPrimary_YN
			m_Ref_UPC_CD = m_OldRef_UPC_CD
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
		End If
		' A new object that is still in a collection is removed on cancel even when no edit was
		' open. Not applies to the Is test, so this means "has a parent list".
		If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
			Me.m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub

	#Region " Public Properties "
	
	Public Property UPC_ID As Decimal?
		Get
			If Not m_UPC_ID.HasValue Then
				Return Nothing
			Else
				' The value is re-wrapped, so the getter yields Nothing or the stored number.
				Return New Decimal?(m_UPC_ID.Value)
			End If
		End Get
		Set
			' There are three change cases: no value to a value, a value to no value, and two
			' different values. Setting the same number, or Nothing over Nothing, stores nothing
			' and raises no notification.
			If value.HasValue And Not m_UPC_ID.HasValue Then
				m_UPC_ID = value
				NotifyPropertyChanged("UPC_ID")
			ElseIf m_UPC_ID.HasValue And Not value.HasValue Then
				m_UPC_ID = value
				NotifyPropertyChanged("UPC_ID")
			ElseIf value.HasValue AndAlso m_UPC_ID.HasValue AndAlso Not value.Equals(m_UPC_ID) Then
				m_UPC_ID = value
				NotifyPropertyChanged("UPC_ID")
			End If
		End Set
	End Property

  
	Public Property UPC_TX As String
		Get
			Return m_UPC_TX
		End Get
		Set
			' Nothing and "" are treated alike. Setting "" when the field is Nothing changes
			' nothing and raises nothing, while setting "" over "X" stores "" and notifies.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
				m_UPC_TX = value
				NotifyPropertyChanged("UPC_TX")
			ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
				m_UPC_TX = value
				NotifyPropertyChanged("UPC_TX")
			ElseIf  Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then
				m_UPC_TX = value
				NotifyPropertyChanged("UPC_TX")
			End If
		End Set
	End Property

  
	Public Property Item_ID As Decimal?
		Get
			If Not m_Item_ID.HasValue Then
				Return Nothing
			Else
				Return New Decimal?(m_Item_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Item_ID.HasValue Then
				m_Item_ID = value
				NotifyPropertyChanged("Item_ID")
			ElseIf m_Item_ID.HasValue And Not value.HasValue Then
				m_Item_ID = value
				NotifyPropertyChanged("Item_ID")
			ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
				m_Item_ID = value
				NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property

  
	Public Property Primary_YN As String
		Get
			Return m_Primary_YN
		End Get
		Set
			' Any text is accepted, and the value is not checked against a fixed set.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Primary_YN) Then
				m_Primary_YN = value
				NotifyPropertyChanged("Primary_YN")
			ElseIf Not String.IsNullOrEmpty(m_Primary_YN) And String.IsNullOrEmpty(value) Then
				m_Primary_YN = value
				NotifyPropertyChanged("Primary_YN")
			ElseIf  Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Primary_YN) AndAlso Not value.Equals(m_Primary_YN) Then
				m_Primary_YN = value
				NotifyPropertyChanged("Primary_YN")
			End If
		End Set
	End Property

  
	Public Property Ref_UPC_CD As String
		Get
			Return m_Ref_UPC_CD
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_UPC_CD) Then
				m_Ref_UPC_CD = value
				NotifyPropertyChanged("Ref_UPC_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_UPC_CD) And String.IsNullOrEmpty(value) Then
				m_Ref_UPC_CD = value
				NotifyPropertyChanged("Ref_UPC_CD")
			ElseIf  Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_UPC_CD) AndAlso Not value.Equals(m_Ref_UPC_CD) Then
				m_Ref_UPC_CD = value
				NotifyPropertyChanged("Ref_UPC_CD")
			End If
		End Set
	End Property

  
	Public Property Creat_DT As Date?
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return New Date?(m_Creat_DT.Value)
			End If
		End Get
		Set
			' Dates compare by their full value, so two values on the same day with different
			' times count as a change.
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

  
	Public Property Creat_BY As String
		Get
			Return m_Creat_BY
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf  Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

  
	Public Property Mod_DT As Date?
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return New Date?(m_Mod_DT.Value)
			End If
		End Get
		Set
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

  
	Public Property Mod_BY As String
		Get
			Return m_Mod_BY
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf  Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

  
	Public Property Activ_YN As String
		Get
			Return m_Activ_YN
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf  Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

  
	''' <summary>
	''' These return the Org copy and stay in step with the current values only after AcceptChanges
	''' is called.
	''' </summary>
	Public ReadOnly Property OriginalUPC_ID As Decimal?
		Get
			Return m_OrgUPC_ID
		End Get
	End Property

  
	Public ReadOnly Property OriginalUPC_TX As String
		Get
			Return m_OrgUPC_TX
		End Get
	End Property

  
	Public ReadOnly Property OriginalItem_ID As Decimal?
		Get
			Return m_OrgItem_ID
		End Get
	End Property

  
	Public ReadOnly Property OriginalPrimary_YN As String
		Get
			Return m_OrgPrimary_YN
		End Get
	End Property

  
	Public ReadOnly Property OriginalRef_UPC_CD As String
		Get
			Return m_OrgRef_UPC_CD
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

  
	#End Region

	''' <summary>
	''' UPC_ID is boxed here, so an object with no ID yields Nothing instead of a boxed empty
	''' nullable.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			Return UPC_ID
		End Get
	End Property

	''' <summary>
	''' Values are copied through the public setters of a fresh object, so each copied value that
	''' differs from the clone's starting state raises NotifyPropertyChanged on the clone. A source
	''' string of "" is not stored when the clone's field is null or empty.
	''' </summary>
	Public Function GetClone() As LocalUPC
		Dim cloneObject As LocalUPC = New LocalUPC
		cloneObject.UPC_ID = UPC_ID
		cloneObject.UPC_TX = UPC_TX
		cloneObject.Item_ID = Item_ID
		cloneObject.Primary_YN = Primary_YN
		cloneObject.Ref_UPC_CD = Ref_UPC_CD
		cloneObject.Creat_DT = Creat_DT
		cloneObject.Creat_BY = Creat_BY
		cloneObject.Mod_DT = Mod_DT
		cloneObject.Mod_BY = Mod_BY
		cloneObject.Activ_YN = Activ_YN
		' The Old and Org copies and ParentList are not carried over, so the clone has no
		' collection or connections from this object.
		Return cloneObject
	End Function


End Class
