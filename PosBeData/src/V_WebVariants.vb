' Holds one web variant record as an editable business object with twenty data fields, each
' exposed through a setter that raises NotifyPropertyChanged only when the value really changes.
' Two snapshot sets sit beside the live fields: AcceptChanges copies live values into the Org
' fields, which the Original* properties expose, and BeginEdit copies them into the Old fields,
' which CancelEdit writes back. Data comes in through LoadDataFromDto, which routes each value
' through the setters between StartDataLoad and EndDataLoad and can then accept them as the new
' baseline. Data goes out through GetDto, which builds a fresh DTO with insert or change flags.
' GetClone copies the values into a new object with its own DtoGUID.
Imports GalriVik
Imports PosCommon

Partial Public Class V_WebVariants
	Inherits BaseBizDataObject

	''' <summary>
	''' Extra flag kept outside the record: AcceptChanges, BeginEdit, CancelEdit, GetDto and
	''' GetClone all ignore it, and its setter raises no change notification.
	''' </summary>
	Private m_Selected As Boolean = False
	''' <summary>
	''' Byte array held by reference: the getter hands back the same array it was given, and this
	''' field is not carried into the DTO, the edit snapshots or a clone.
	''' </summary>
	Private m_Image_BT As Byte()
	Public Property Selected() As Boolean
		Get
			Return m_Selected
		End Get
		Set(value As Boolean)
			m_Selected = value
		End Set
	End Property

	Public Property Image_BT() As Byte()
		Get
			Return m_Image_BT
		End Get
		Set(value As Byte())
			m_Image_BT = value
		End Set
	End Property

	''' <summary>
	''' Runs the base constructor first, then the base class's LoadNew; the field-by-field
	''' constructor below does not call LoadNew.
	''' </summary>
	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub

	''' <summary>
	''' Writes the backing fields directly instead of going through the property setters. No change
	''' notifications fire, and the Org and Old snapshots stay unset, so every Original* property
	''' returns Nothing until AcceptChanges runs. DtoGUID is not assigned here.
	''' </summary>
	Public Sub New(
			nWeb_Variant_ID As System.Nullable(Of Decimal),
			nUPC_TX As String,
			nWeb_Variant_Parent_Item_ID As System.Nullable(Of Decimal),
			nParent_Name_TX As String,
			nRef_Variant_Type_CD As String,
			nWeb_Variant_Image_ID As System.Nullable(Of Decimal),
			nWeb_Variant_Option_TX As String,
			nWeb_Variant_Order_NR As System.Nullable(Of Decimal),
			nCreat_DT As System.Nullable(Of Date),
			nCreat_BY As String,
			nMod_DT As System.Nullable(Of Date),
			nMod_BY As String,
			nActiv_YN As String,
			nWeb_Variant_Child_Item_ID As System.Nullable(Of Decimal),
			nChild_Name_TX As String,
			nRef_Variant_Option2_Type_CD As String,
			nWeb_Variant_Option2_TX As String,
			nRef_Variant_Option3_Type_CD As String,
			nWeb_Variant_Option3_TX As String,
			nWeb_Variant_Link_ID As System.Nullable(Of Decimal))

		MyBase.New()
		m_Web_Variant_ID = nWeb_Variant_ID
		m_UPC_TX = nUPC_TX
		m_Web_Variant_Parent_Item_ID = nWeb_Variant_Parent_Item_ID
		m_Parent_Name_TX = nParent_Name_TX
		m_Ref_Variant_Type_CD = nRef_Variant_Type_CD
		m_Web_Variant_Image_ID = nWeb_Variant_Image_ID
		m_Web_Variant_Option_TX = nWeb_Variant_Option_TX
		m_Web_Variant_Order_NR = nWeb_Variant_Order_NR
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Web_Variant_Child_Item_ID = nWeb_Variant_Child_Item_ID
		m_Child_Name_TX = nChild_Name_TX
		m_Ref_Variant_Option2_Type_CD = nRef_Variant_Option2_Type_CD
		m_Web_Variant_Option2_TX = nWeb_Variant_Option2_TX
		m_Ref_Variant_Option3_Type_CD = nRef_Variant_Option3_Type_CD
		m_Web_Variant_Option3_TX = nWeb_Variant_Option3_TX
		m_Web_Variant_Link_ID = nWeb_Variant_Link_ID
	End Sub

	''' <summary>
	''' Friend so the owning collection in the same assembly can set it directly; CancelEdit reads
	''' it to take a new, unsaved item back out of its list.
	''' </summary>
	Friend m_ParentList As V_WebVariantsCollection
	Public Property ParentList() As V_WebVariantsCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_WebVariantsCollection)
			m_ParentList = Value
		End Set
	End Property

	''' <summary>
	''' Copies every live field into its Org counterpart before the base AcceptChanges runs, so
	''' afterwards each Original* property equals the current value. A field added to this class
	''' needs a line here and in BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone, or it
	''' falls out of that round trip.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgWeb_Variant_ID = m_Web_Variant_ID
		m_OrgUPC_TX = m_UPC_TX
		m_OrgWeb_Variant_Parent_Item_ID = m_Web_Variant_Parent_Item_ID
		m_OrgParent_Name_TX = m_Parent_Name_TX
		m_OrgRef_Variant_Type_CD = m_Ref_Variant_Type_CD
		m_OrgWeb_Variant_Image_ID = m_Web_Variant_Image_ID
		m_OrgWeb_Variant_Option_TX = m_Web_Variant_Option_TX
		m_OrgWeb_Variant_Order_NR = m_Web_Variant_Order_NR
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgWeb_Variant_Child_Item_ID = m_Web_Variant_Child_Item_ID
		m_OrgChild_Name_TX = m_Child_Name_TX
		m_OrgRef_Variant_Option2_Type_CD = m_Ref_Variant_Option2_Type_CD
		m_OrgWeb_Variant_Option2_TX = m_Web_Variant_Option2_TX
		m_OrgRef_Variant_Option3_Type_CD = m_Ref_Variant_Option3_Type_CD
		m_OrgWeb_Variant_Option3_TX = m_Web_Variant_Option3_TX
		m_OrgWeb_Variant_Link_ID = m_Web_Variant_Link_ID
		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' The snapshot is taken only when no edit is already open, so repeated BeginEdit calls
		' keep the state from the first call. CancelEdit therefore rolls back to where editing
		' began, not to the last BeginEdit.
		If Not m_Editing Then
			m_OldWeb_Variant_ID = m_Web_Variant_ID
			m_OldUPC_TX = m_UPC_TX
			m_OldWeb_Variant_Parent_Item_ID = m_Web_Variant_Parent_Item_ID
			m_OldParent_Name_TX = m_Parent_Name_TX
			m_OldRef_Variant_Type_CD = m_Ref_Variant_Type_CD
			m_OldWeb_Variant_Image_ID = m_Web_Variant_Image_ID
			m_OldWeb_Variant_Option_TX = m_Web_Variant_Option_TX
			m_OldWeb_Variant_Order_NR = m_Web_Variant_Order_NR
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldWeb_Variant_Child_Item_ID = m_Web_Variant_Child_Item_ID
			m_OldChild_Name_TX = m_Child_Name_TX
			m_OldRef_Variant_Option2_Type_CD = m_Ref_Variant_Option2_Type_CD
			m_OldWeb_Variant_Option2_TX = m_Web_Variant_Option2_TX
			m_OldRef_Variant_Option3_Type_CD = m_Ref_Variant_Option3_Type_CD
			m_OldWeb_Variant_Option3_TX = m_Web_Variant_Option3_TX
			m_OldWeb_Variant_Link_ID = m_Web_Variant_Link_ID
		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores the Old snapshot by writing backing fields directly, so bound listeners get no
	''' property-changed notification for the rolled-back values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Web_Variant_ID = m_OldWeb_Variant_ID
			m_UPC_TX = m_OldUPC_TX
			m_Web_Variant_Parent_Item_ID = m_OldWeb_Variant_Parent_Item_ID
			m_Parent_Name_TX = m_OldParent_Name_TX
			m_Ref_Variant_Type_CD = m_OldRef_Variant_Type_CD
			m_Web_Variant_Image_ID = m_OldWeb_Variant_Image_ID
			m_Web_Variant_Option_TX = m_OldWeb_Variant_Option_TX
			m_Web_Variant_Order_NR = m_OldWeb_Variant_Order_NR
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Web_Variant_Child_Item_ID = m_OldWeb_Variant_Child_Item_ID
			m_Child_Name_TX = m_OldChild_Name_TX
			m_Ref_Variant_Option2_Type_CD = m_OldRef_Variant_Option2_Type_CD
			m_Web_Variant_Option2_TX = m_OldWeb_Variant_Option2_TX
			m_Ref_Variant_Option3_Type_CD = m_OldRef_Variant_Option3_Type_CD
			m_Web_Variant_Option3_TX = m_OldWeb_Variant_Option3_TX
			m_Web_Variant_Link_ID = m_OldWeb_Variant_Link_ID
		End If
		' Checked independently of m_Editing: a new object that belongs to a list is removed from
		' it on every CancelEdit call, even one with no open edit.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		' Clearing the flag lets the next BeginEdit take a fresh snapshot.
		m_Editing = False
	End Sub

	''' <summary>
	''' Identifies the object across the DTO round trip: LoadDataFromDto takes it from the DTO,
	''' GetDto writes it back, and GetClone gives the copy a newly generated one.
	''' </summary>
	Private m_DtoGUID As System.Guid
	Public Property DtoGUID() As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As System.Guid)
			m_DtoGUID = Value
		End Set
	End Property

	Private m_Web_Variant_ID As System.Nullable(Of Decimal)
	Public Property Web_Variant_ID() As System.Nullable(Of Decimal)
		Get
			' An empty field yields Nothing; otherwise a Nullable carrying the same value, so the
			' result always equals the stored field.
			If Not m_Web_Variant_ID.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Decimal)(m_Web_Variant_ID.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' A change is detected in three cases: Nothing to a value, a value to Nothing, or two
			' values that differ by Equals. For example, 5 to 5 does nothing, Nothing to 5 and 5
			' to Nothing both notify, and 5.0 to 5.00 does nothing because Decimal equality
			' ignores trailing zeros, so the field keeps 5.0. The other Nullable(Of Decimal)
			' properties below follow this same rule.
			If Value.HasValue AndAlso Not m_Web_Variant_ID.HasValue OrElse
					Not Value.HasValue AndAlso m_Web_Variant_ID.HasValue OrElse
					  (Value.HasValue AndAlso m_Web_Variant_ID.HasValue AndAlso Not Value.Equals(m_Web_Variant_ID)) Then
				m_Web_Variant_ID = Value
				NotifyPropertyChanged("Web_Variant_ID")
			End If
		End Set
	End Property

	Private m_UPC_TX As String
	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal Value As String)
			' Nothing and "" count as the same empty value, so setting "" over Nothing, or Nothing
			' over "", stores nothing and raises no notification, and the field keeps its earlier
			' form. Non-empty strings compare with String.Equals, which is ordinal and
			' case-sensitive, so "abc" to "ABC" notifies. The other string properties below follow
			' this same rule.
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_UPC_TX) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)) Then
				m_UPC_TX = Value
				NotifyPropertyChanged("UPC_TX")
			End If
		End Set
	End Property

	Private m_Web_Variant_Parent_Item_ID As System.Nullable(Of Decimal)
	Public Property Web_Variant_Parent_Item_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Web_Variant_Parent_Item_ID.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Decimal)(m_Web_Variant_Parent_Item_ID.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue AndAlso Not m_Web_Variant_Parent_Item_ID.HasValue OrElse
					Not Value.HasValue AndAlso m_Web_Variant_Parent_Item_ID.HasValue OrElse
					  (Value.HasValue AndAlso m_Web_Variant_Parent_Item_ID.HasValue AndAlso Not Value.Equals(m_Web_Variant_Parent_Item_ID)) Then
				m_Web_Variant_Parent_Item_ID = Value
				NotifyPropertyChanged("Web_Variant_Parent_Item_ID")
			End If
		End Set
	End Property

	Private m_Parent_Name_TX As String
	Public Property Parent_Name_TX() As String
		Get
			Return m_Parent_Name_TX
		End Get
		Set(ByVal Value As String)
			' A name that differs only in letter case still counts as a change and raises the
			' notification.
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Parent_Name_TX) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Parent_Name_TX) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Parent_Name_TX) AndAlso Not Value.Equals(m_Parent_Name_TX)) Then
				m_Parent_Name_TX = Value
				NotifyPropertyChanged("Parent_Name_TX")
			End If
		End Set
	End Property

	Private m_Ref_Variant_Type_CD As String
	Public Property Ref_Variant_Type_CD() As String
		Get
			Return m_Ref_Variant_Type_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Ref_Variant_Type_CD) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Variant_Type_CD) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Variant_Type_CD) AndAlso Not Value.Equals(m_Ref_Variant_Type_CD)) Then
				m_Ref_Variant_Type_CD = Value
				NotifyPropertyChanged("Ref_Variant_Type_CD")
			End If
		End Set
	End Property

	Private m_Web_Variant_Image_ID As System.Nullable(Of Decimal)
	Public Property Web_Variant_Image_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Web_Variant_Image_ID.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Decimal)(m_Web_Variant_Image_ID.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue AndAlso Not m_Web_Variant_Image_ID.HasValue OrElse
					Not Value.HasValue AndAlso m_Web_Variant_Image_ID.HasValue OrElse
					  (Value.HasValue AndAlso m_Web_Variant_Image_ID.HasValue AndAlso Not Value.Equals(m_Web_Variant_Image_ID)) Then
				m_Web_Variant_Image_ID = Value
				NotifyPropertyChanged("Web_Variant_Image_ID")
			End If
		End Set
	End Property

	Private m_Web_Variant_Option_TX As String
	Public Property Web_Variant_Option_TX() As String
		Get
			Return m_Web_Variant_Option_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Web_Variant_Option_TX) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Variant_Option_TX) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Variant_Option_TX) AndAlso Not Value.Equals(m_Web_Variant_Option_TX)) Then
				m_Web_Variant_Option_TX = Value
				NotifyPropertyChanged("Web_Variant_Option_TX")
			End If
		End Set
	End Property

	Private m_Web_Variant_Order_NR As System.Nullable(Of Decimal)
	''' <summary>
	''' An order number of 2 set over 2.0 stores nothing, because Decimal equality treats them as
	''' equal; only a different numeric value changes the field.
	''' </summary>
	Public Property Web_Variant_Order_NR() As System.Nullable(Of Decimal)
		Get
			If Not m_Web_Variant_Order_NR.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Decimal)(m_Web_Variant_Order_NR.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue AndAlso Not m_Web_Variant_Order_NR.HasValue OrElse
					Not Value.HasValue AndAlso m_Web_Variant_Order_NR.HasValue OrElse
					  (Value.HasValue AndAlso m_Web_Variant_Order_NR.HasValue AndAlso Not Value.Equals(m_Web_Variant_Order_NR)) Then
				m_Web_Variant_Order_NR = Value
				NotifyPropertyChanged("Web_Variant_Order_NR")
			End If
		End Set
	End Property

	Private m_Creat_DT As System.Nullable(Of Date)
	''' <summary>
	''' Two dates count as equal only when their full date and time values match, so changing only
	''' the time of day still notifies.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of Date)
		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Date)(m_Creat_DT.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			If Value.HasValue AndAlso Not m_Creat_DT.HasValue OrElse
					Not Value.HasValue AndAlso m_Creat_DT.HasValue OrElse
					  (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	Private m_Creat_BY As String
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Creat_BY) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	Private m_Mod_DT As System.Nullable(Of Date)
	Public Property Mod_DT() As System.Nullable(Of Date)
		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Date)(m_Mod_DT.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Date))
			If Value.HasValue AndAlso Not m_Mod_DT.HasValue OrElse
					Not Value.HasValue AndAlso m_Mod_DT.HasValue OrElse
					  (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	Private m_Mod_BY As String
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Mod_BY) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	Private m_Activ_YN As String
	''' <summary>
	''' Stored as given, without checking or normalising the text, so "y" and "Y" are different
	''' values here.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Activ_YN) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property

	Private m_Web_Variant_Child_Item_ID As System.Nullable(Of Decimal)
	Public Property Web_Variant_Child_Item_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Web_Variant_Child_Item_ID.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Decimal)(m_Web_Variant_Child_Item_ID.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue AndAlso Not m_Web_Variant_Child_Item_ID.HasValue OrElse
					Not Value.HasValue AndAlso m_Web_Variant_Child_Item_ID.HasValue OrElse
					  (Value.HasValue AndAlso m_Web_Variant_Child_Item_ID.HasValue AndAlso Not Value.Equals(m_Web_Variant_Child_Item_ID)) Then
				m_Web_Variant_Child_Item_ID = Value
				NotifyPropertyChanged("Web_Variant_Child_Item_ID")
			End If
		End Set
	End Property

	Private m_Child_Name_TX As String
	Public Property Child_Name_TX() As String
		Get
			Return m_Child_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Child_Name_TX) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Child_Name_TX) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Child_Name_TX) AndAlso Not Value.Equals(m_Child_Name_TX)) Then
				m_Child_Name_TX = Value
				NotifyPropertyChanged("Child_Name_TX")
			End If
		End Set
	End Property

	Private m_Ref_Variant_Option2_Type_CD As String
	Public Property Ref_Variant_Option2_Type_CD() As String
		Get
			Return m_Ref_Variant_Option2_Type_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Ref_Variant_Option2_Type_CD) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Variant_Option2_Type_CD) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Variant_Option2_Type_CD) AndAlso Not Value.Equals(m_Ref_Variant_Option2_Type_CD)) Then
				m_Ref_Variant_Option2_Type_CD = Value
				NotifyPropertyChanged("Ref_Variant_Option2_Type_CD")
			End If
		End Set
	End Property

	Private m_Web_Variant_Option2_TX As String
	Public Property Web_Variant_Option2_TX() As String
		Get
			Return m_Web_Variant_Option2_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Web_Variant_Option2_TX) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Variant_Option2_TX) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Variant_Option2_TX) AndAlso Not Value.Equals(m_Web_Variant_Option2_TX)) Then
				m_Web_Variant_Option2_TX = Value
				NotifyPropertyChanged("Web_Variant_Option2_TX")
			End If
		End Set
	End Property

	Private m_Ref_Variant_Option3_Type_CD As String
	Public Property Ref_Variant_Option3_Type_CD() As String
		Get
			Return m_Ref_Variant_Option3_Type_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Ref_Variant_Option3_Type_CD) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Variant_Option3_Type_CD) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Variant_Option3_Type_CD) AndAlso Not Value.Equals(m_Ref_Variant_Option3_Type_CD)) Then
				m_Ref_Variant_Option3_Type_CD = Value
				NotifyPropertyChanged("Ref_Variant_Option3_Type_CD")
			End If
		End Set
	End Property

	Private m_Web_Variant_Option3_TX As String
	Public Property Web_Variant_Option3_TX() As String
		Get
			Return m_Web_Variant_Option3_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Web_Variant_Option3_TX) OrElse
					String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Variant_Option3_TX) OrElse
					  (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Variant_Option3_TX) AndAlso Not Value.Equals(m_Web_Variant_Option3_TX)) Then
				m_Web_Variant_Option3_TX = Value
				NotifyPropertyChanged("Web_Variant_Option3_TX")
			End If
		End Set
	End Property

	Private m_Web_Variant_Link_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Follows the same Nothing/value/Equals comparison as the other Decimal IDs before storing and
	''' notifying.
	''' </summary>
	Public Property Web_Variant_Link_ID() As System.Nullable(Of Decimal)
		Get
			If Not m_Web_Variant_Link_ID.HasValue Then
				Return Nothing
			End If
			Return New System.Nullable(Of Decimal)(m_Web_Variant_Link_ID.Value)
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			If Value.HasValue AndAlso Not m_Web_Variant_Link_ID.HasValue OrElse
					Not Value.HasValue AndAlso m_Web_Variant_Link_ID.HasValue OrElse
					  (Value.HasValue AndAlso m_Web_Variant_Link_ID.HasValue AndAlso Not Value.Equals(m_Web_Variant_Link_ID)) Then
				m_Web_Variant_Link_ID = Value
				NotifyPropertyChanged("Web_Variant_Link_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' Each field has two hidden copies. Old* is the BeginEdit snapshot used only by CancelEdit.
	''' Org* is the AcceptChanges baseline, exposed read-only through the Original* properties.
	''' </summary>
	Private m_OldWeb_Variant_ID As System.Nullable(Of Decimal)
	Private m_OrgWeb_Variant_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Returns Nothing until AcceptChanges has run at least once, for example on an object built by
	''' either constructor or by GetClone.
	''' </summary>
	Public ReadOnly Property OriginalWeb_Variant_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWeb_Variant_ID
		End Get
	End Property

	Private m_OldUPC_TX As String
	Private m_OrgUPC_TX As String
	Public ReadOnly Property OriginalUPC_TX() As String
		Get
			Return m_OrgUPC_TX
		End Get
	End Property

	Private m_OldWeb_Variant_Parent_Item_ID As System.Nullable(Of Decimal)
	Private m_OrgWeb_Variant_Parent_Item_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalWeb_Variant_Parent_Item_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWeb_Variant_Parent_Item_ID
		End Get
	End Property

	Private m_OldParent_Name_TX As String
	Private m_OrgParent_Name_TX As String
	Public ReadOnly Property OriginalParent_Name_TX() As String
		Get
			Return m_OrgParent_Name_TX
		End Get
	End Property

	Private m_OldRef_Variant_Type_CD As String
	Private m_OrgRef_Variant_Type_CD As String
	Public ReadOnly Property OriginalRef_Variant_Type_CD() As String
		Get
			Return m_OrgRef_Variant_Type_CD
		End Get
	End Property

	Private m_OldWeb_Variant_Image_ID As System.Nullable(Of Decimal)
	Private m_OrgWeb_Variant_Image_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalWeb_Variant_Image_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWeb_Variant_Image_ID
		End Get
	End Property

	Private m_OldWeb_Variant_Option_TX As String
	Private m_OrgWeb_Variant_Option_TX As String
	Public ReadOnly Property OriginalWeb_Variant_Option_TX() As String
		Get
			Return m_OrgWeb_Variant_Option_TX
		End Get
	End Property

	Private m_OldWeb_Variant_Order_NR As System.Nullable(Of Decimal)
	Private m_OrgWeb_Variant_Order_NR As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalWeb_Variant_Order_NR() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWeb_Variant_Order_NR
		End Get
	End Property

	Private m_OldCreat_DT As System.Nullable(Of Date)
	Private m_OrgCreat_DT As System.Nullable(Of Date)
	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property

	Private m_OldCreat_BY As String
	Private m_OrgCreat_BY As String
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property

	Private m_OldMod_DT As System.Nullable(Of Date)
	Private m_OrgMod_DT As System.Nullable(Of Date)
	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgMod_DT
		End Get
	End Property

	Private m_OldMod_BY As String
	Private m_OrgMod_BY As String
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property

	Private m_OldActiv_YN As String
	Private m_OrgActiv_YN As String
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property

	Private m_OldWeb_Variant_Child_Item_ID As System.Nullable(Of Decimal)
	Private m_OrgWeb_Variant_Child_Item_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalWeb_Variant_Child_Item_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWeb_Variant_Child_Item_ID
		End Get
	End Property

	Private m_OldChild_Name_TX As String
	Private m_OrgChild_Name_TX As String
	Public ReadOnly Property OriginalChild_Name_TX() As String
		Get
			Return m_OrgChild_Name_TX
		End Get
	End Property

	Private m_OldRef_Variant_Option2_Type_CD As String
	Private m_OrgRef_Variant_Option2_Type_CD As String
	Public ReadOnly Property OriginalRef_Variant_Option2_Type_CD() As String
		Get
			Return m_OrgRef_Variant_Option2_Type_CD
		End Get
	End Property

	Private m_OldWeb_Variant_Option2_TX As String
	Private m_OrgWeb_Variant_Option2_TX As String
	Public ReadOnly Property OriginalWeb_Variant_Option2_TX() As String
		Get
			Return m_OrgWeb_Variant_Option2_TX
		End Get
	End Property

	Private m_OldRef_Variant_Option3_Type_CD As String
	Private m_OrgRef_Variant_Option3_Type_CD As String
	Public ReadOnly Property OriginalRef_Variant_Option3_Type_CD() As String
		Get
			Return m_OrgRef_Variant_Option3_Type_CD
		End Get
	End Property

	Private m_OldWeb_Variant_Option3_TX As String
	Private m_OrgWeb_Variant_Option3_TX As String
	Public ReadOnly Property OriginalWeb_Variant_Option3_TX() As String
		Get
			Return m_OrgWeb_Variant_Option3_TX
		End Get
	End Property

	Private m_OldWeb_Variant_Link_ID As System.Nullable(Of Decimal)
	Private m_OrgWeb_Variant_Link_ID As System.Nullable(Of Decimal)
	Public ReadOnly Property OriginalWeb_Variant_Link_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgWeb_Variant_Link_ID
		End Get
	End Property

	''' <summary>
	''' This funciton returns primary key value of the object.  Primary key
	''' may be compound, if table has compound primary key.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' The Nullable is boxed when returned as Object, so an empty Web_Variant_ID comes back
			' as Nothing rather than as a boxed empty value.
			Return Web_Variant_ID
		End Get
	End Property

	''' <summary>
	''' Holds whichever DTO was last loaded by LoadDataFromDto or built by GetDto; both methods
	''' replace it before calling their child-DTO step.
	''' </summary>
	Private m_Dto As dtoV_WebVariants
	Public Sub LoadDataFromDto(ByVal dto As dtoV_WebVariants)
		' Shorthand that always accepts the loaded values, so the Original* properties match the
		' DTO afterwards.
		LoadDataFromDto(dto, True)
	End Sub
	Public Sub LoadDataFromDto(ByVal dto As dtoV_WebVariants, ByVal Accept As Boolean)
		' Assignments go through the property setters, so each field follows its setter's change
		' check. For example, an empty string in the DTO over a field holding Nothing leaves the
		' field as Nothing.
		StartDataLoad()
		m_Dto = dto
		DtoGUID = dto.DtoGUID
		' Deletion state comes across from the DTO before any field value is assigned.
		IsDeleted = dto.IsDeleted
		Web_Variant_ID = dto.Web_Variant_ID
		UPC_TX = dto.UPC_TX
		Web_Variant_Parent_Item_ID = dto.Web_Variant_Parent_Item_ID
		Parent_Name_TX = dto.Parent_Name_TX
		Ref_Variant_Type_CD = dto.Ref_Variant_Type_CD
		Web_Variant_Image_ID = dto.Web_Variant_Image_ID
		Web_Variant_Option_TX = dto.Web_Variant_Option_TX
		Web_Variant_Order_NR = dto.Web_Variant_Order_NR
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Web_Variant_Child_Item_ID = dto.Web_Variant_Child_Item_ID
		Child_Name_TX = dto.Child_Name_TX
		Ref_Variant_Option2_Type_CD = dto.Ref_Variant_Option2_Type_CD
		Web_Variant_Option2_TX = dto.Web_Variant_Option2_TX
		Ref_Variant_Option3_Type_CD = dto.Ref_Variant_Option3_Type_CD
		Web_Variant_Option3_TX = dto.Web_Variant_Option3_TX
		Web_Variant_Link_ID = dto.Web_Variant_Link_ID
		EndDataLoad()
		' AcceptChanges runs only after EndDataLoad has closed the load. With Accept set to False,
		' the Org snapshot keeps its earlier values, so the Original* properties still show the
		' previous baseline rather than the DTO.
		If Accept Then AcceptChanges()
		' Runs whatever Accept is, after the scalar fields and m_Dto are in place.
		LoadDataInChildDtos()
	End Sub

	Public Function GetDto() As dtoV_WebVariants
		' A new DTO is built on every call, so earlier DTOs returned by this method are not
		' updated by later calls.
		m_Dto = New dtoV_WebVariants()
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' IsInserted takes precedence. For a new object that has also been edited, only IsInserted
		' is set to True and HasChanges is left at the DTO's default; HasChanges is set only for
		' objects not marked as inserted.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Web_Variant_ID = Web_Variant_ID
		m_Dto.UPC_TX = UPC_TX
		m_Dto.Web_Variant_Parent_Item_ID = Web_Variant_Parent_Item_ID
		m_Dto.Parent_Name_TX = Parent_Name_TX
		m_Dto.Ref_Variant_Type_CD = Ref_Variant_Type_CD
		m_Dto.Web_Variant_Image_ID = Web_Variant_Image_ID
		m_Dto.Web_Variant_Option_TX = Web_Variant_Option_TX
		m_Dto.Web_Variant_Order_NR = Web_Variant_Order_NR
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Web_Variant_Child_Item_ID = Web_Variant_Child_Item_ID
		m_Dto.Child_Name_TX = Child_Name_TX
		m_Dto.Ref_Variant_Option2_Type_CD = Ref_Variant_Option2_Type_CD
		m_Dto.Web_Variant_Option2_TX = Web_Variant_Option2_TX
		m_Dto.Ref_Variant_Option3_Type_CD = Ref_Variant_Option3_Type_CD
		m_Dto.Web_Variant_Option3_TX = Web_Variant_Option3_TX
		m_Dto.Web_Variant_Link_ID = Web_Variant_Link_ID
		' Runs after every scalar field has been copied into m_Dto and before the DTO is returned.
		GetChildDtos()
		Return m_Dto
	End Function

	' Clones this item, marking the new item as new, unsaved item.
	Public Function GetClone() As V_WebVariants
		' Builds the copy through the property setters on an object from the parameterless
		' constructor, so LoadNew runs first. Web_Variant_ID is copied as well, so the clone
		' carries the same key value as the source. ParentList, IsDeleted, Selected and Image_BT
		' are not copied, and AcceptChanges is not called, so the clone's Original* properties
		' return Nothing.
		Dim N As V_WebVariants = 
			New V_WebVariants() With {
				.DtoGUID = System.Guid.NewGuid(),
				.Web_Variant_ID = Web_Variant_ID,
				.UPC_TX = UPC_TX,
				.Web_Variant_Parent_Item_ID = Web_Variant_Parent_Item_ID,
				.Parent_Name_TX = Parent_Name_TX,
				.Ref_Variant_Type_CD = Ref_Variant_Type_CD,
				.Web_Variant_Image_ID = Web_Variant_Image_ID,
				.Web_Variant_Option_TX = Web_Variant_Option_TX,
				.Web_Variant_Order_NR = Web_Variant_Order_NR,
				.Creat_DT = Creat_DT,
				.Creat_BY = Creat_BY,
				.Mod_DT = Mod_DT,
				.Mod_BY = Mod_BY,
				.Activ_YN = Activ_YN,
				.Web_Variant_Child_Item_ID = Web_Variant_Child_Item_ID,
				.Child_Name_TX = Child_Name_TX,
				.Ref_Variant_Option2_Type_CD = Ref_Variant_Option2_Type_CD,
				.Web_Variant_Option2_TX = Web_Variant_Option2_TX,
				.Ref_Variant_Option3_Type_CD = Ref_Variant_Option3_Type_CD,
				.Web_Variant_Option3_TX = Web_Variant_Option3_TX,
				.Web_Variant_Link_ID = Web_Variant_Link_ID
			}
		Return N
	End Function

End Class
