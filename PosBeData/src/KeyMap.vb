' Holds one record as thirteen nullable fields and converts it to and from a dtoKeyMap, on top of
' the editing and change tracking inherited from GalriVik.BaseBizDataObject. Each field exists in
' three copies: the live value set through the properties, an Old copy taken by BeginEdit and
' restored by CancelEdit, and an Org copy taken by AcceptChanges and exposed through the Original
' properties. LoadDataFromDto fills the live values between StartDataLoad and EndDataLoad and
' then, by default, accepts them as the originals. GetDto builds a fresh dto from the live values
' and the insert, change and delete flags. The owning KeyMapCollection is kept so that a cancelled
' new object can remove itself from it.
Imports PosCommon

Public Class KeyMap
	Inherits GalriVik.BaseBizDataObject

	''' <summary>
	''' Copied from the loaded dto and written back by GetDto unchanged; nothing in this class
	''' generates it.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Replaced on every LoadDataFromDto and every GetDto call, so it refers to whichever dto was
	''' handled last.
	''' </summary>
	Private m_Dto As PosCommon.dtoKeyMap
	Private m_Key_ID As Decimal?
	Private m_Action_TX As Decimal?
	Private m_Scancode_NR As Decimal?
	Private m_Flag_NR As Decimal?
	Private m_Security_ID As Decimal?
	Private m_Item_ID As Decimal?
	Private m_RegNum_NR As Decimal?
	Private m_Creat_DT As DateTime?
	Private m_Creat_BY As String
	Private m_Mod_DT As DateTime?
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_UPC_TX As String
	''' <summary>
	''' Old copies are written only by BeginEdit, and only when no edit is open, and are read only
	''' by CancelEdit.
	''' </summary>
	Private m_OldKey_ID As Decimal?
	Private m_OldAction_TX As Decimal?
	Private m_OldScancode_NR As Decimal?
	Private m_OldFlag_NR As Decimal?
	Private m_OldSecurity_ID As Decimal?
	Private m_OldItem_ID As Decimal?
	Private m_OldRegNum_NR As Decimal?
	Private m_OldCreat_DT As DateTime?
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As DateTime?
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldUPC_TX As String
   ''' <summary>
   ''' Org copies are written only by AcceptChanges, so they stay Nothing for an object that has
   ''' never accepted changes, including one built by either constructor.
   ''' </summary>
   Private m_OrgKey_ID As Decimal?
   Private m_OrgAction_TX As Decimal?
   Private m_OrgScancode_NR As Decimal?
   Private m_OrgFlag_NR As Decimal?
   Private m_OrgSecurity_ID As Decimal?
   Private m_OrgItem_ID As Decimal?
   Private m_OrgRegNum_NR As Decimal?
   Private m_OrgCreat_DT As DateTime?
   Private m_OrgCreat_BY As String
   Private m_OrgMod_DT As DateTime?
   Private m_OrgMod_BY As String
   Private m_OrgActiv_YN As String
   Private m_OrgUPC_TX As String
   ''' <summary>
   ''' Declared Friend so the collection can set it directly; CancelEdit reads it to remove a new
   ''' object from its owner.
   ''' </summary>
   Friend m_ParentList As KeyMapCollection

	''' <summary>
	''' Field values start as Nothing; any further setup is left to the inherited LoadNew.
	''' </summary>
	Public Sub New()
		LoadNew()

	End Sub

	''' <summary>
	''' Writes the fields directly rather than through the setters, so no change notification is
	''' raised and no Org snapshot is taken; AcceptChanges must run before the Original properties
	''' reflect these values.
	''' </summary>
	Public Sub New(nKey_ID As Decimal?, nAction_TX As Decimal?, nScancode_NR As Decimal?, nFlag_NR As Decimal?, nSecurity_ID As Decimal?, nItem_ID As Decimal?, nRegNum_NR As Decimal?, nCreat_DT As DateTime?, nCreat_BY As String, nMod_DT As DateTime?, nMod_BY As String, nActiv_YN As String, nUPC_TX As String)

		m_Key_ID = nKey_ID
		m_Action_TX = nAction_TX
		m_Scancode_NR = nScancode_NR
		m_Flag_NR = nFlag_NR
		m_Security_ID = nSecurity_ID
		m_Item_ID = nItem_ID
		m_RegNum_NR = nRegNum_NR
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_UPC_TX = nUPC_TX

	End Sub

   Public Property ParentList As KeyMapCollection
     Get
       Return m_ParentList
     End Get
     Set
       m_ParentList = Value
     End Set
   End Property

   ''' <summary>
   ''' Copies every live value into its Org field before the base call, so once this returns each
   ''' Original property equals its current property.
   ''' </summary>
   Public Overrides Sub AcceptChanges()

     m_OrgKey_ID = m_Key_ID
     m_OrgAction_TX = m_Action_TX
     m_OrgScancode_NR = m_Scancode_NR
     m_OrgFlag_NR = m_Flag_NR
     m_OrgSecurity_ID = m_Security_ID
     m_OrgItem_ID = m_Item_ID
     m_OrgRegNum_NR = m_RegNum_NR
     m_OrgCreat_DT = m_Creat_DT
     m_OrgCreat_BY = m_Creat_BY
     m_OrgMod_DT = m_Mod_DT
     m_OrgMod_BY = m_Mod_BY
     m_OrgActiv_YN = m_Activ_YN
     m_OrgUPC_TX = m_UPC_TX

     MyBase.AcceptChanges()

   End Sub

   ''' <summary>
   ''' Only the first call of an edit takes the snapshot; repeated calls while m_Editing is already
   ''' True keep it, so CancelEdit returns to the state before the outermost BeginEdit.
   ''' </summary>
   Public Overrides Sub BeginEdit()

     If Not m_Editing Then
       m_OldKey_ID = m_Key_ID
       m_OldAction_TX = m_Action_TX
       m_OldScancode_NR = m_Scancode_NR
       m_OldFlag_NR = m_Flag_NR
       m_OldSecurity_ID = m_Security_ID
       m_OldItem_ID = m_Item_ID
       m_OldRegNum_NR = m_RegNum_NR
       m_OldCreat_DT = m_Creat_DT
       m_OldCreat_BY = m_Creat_BY
       m_OldMod_DT = m_Mod_DT
       m_OldMod_BY = m_Mod_BY
       m_OldActiv_YN = m_Activ_YN
       m_OldUPC_TX = m_UPC_TX

     End If

     m_Editing = True

   End Sub

   ''' <summary>
   ''' Values are restored only while an edit is open. Removal of a new object from its parent list
   ''' and the reset of m_Editing happen whether or not an edit was open.
   ''' </summary>
   Public Overrides Sub CancelEdit()

     If m_Editing Then
       m_Key_ID = m_OldKey_ID
       m_Action_TX = m_OldAction_TX
       m_Scancode_NR = m_OldScancode_NR
       m_Flag_NR = m_OldFlag_NR
       m_Security_ID = m_OldSecurity_ID
       m_Item_ID = m_OldItem_ID
       m_RegNum_NR = m_OldRegNum_NR
       m_Creat_DT = m_OldCreat_DT
       m_Creat_BY = m_OldCreat_BY
       m_Mod_DT = m_OldMod_DT
       m_Mod_BY = m_OldMod_BY
       m_Activ_YN = m_OldActiv_YN
       m_UPC_TX = m_OldUPC_TX

     End If

     If m_NewObject And m_ParentList IsNot Nothing Then
       m_ParentList.Remove(Me)

     End If

     m_Editing = False

   End Sub

   Public Property DtoGUID As System.Guid
     Get
       Return m_DtoGUID
     End Get
     Set(Value As System.Guid)
       m_DtoGUID = Value
     End Set
   End Property

   ''' <summary>
   ''' The getter returns the field as it is, Nothing or a value. The setter's three branches cover
   ''' Nothing to value, value to Nothing, and value to a different value. Nothing to Nothing and
   ''' equal values fall through, so nothing is stored and no event fires. Example: changing 5 to
   ''' 5.00 matches no branch because Decimal equality ignores trailing zeros, so the stored 5 keeps
   ''' its scale. Every Decimal? and DateTime? property below follows the same pattern.
   ''' </summary>
   Public Property Key_ID As Decimal?
     Get
       If Not m_Key_ID.HasValue Then
         Return Nothing
       Else
         Return m_Key_ID.Value
       End If
     End Get
     Set(Value As Decimal?)
       If (Value.HasValue And Not m_Key_ID.HasValue) Then
         m_Key_ID = Value
         NotifyPropertyChanged("Key_ID")
       ElseIf (m_Key_ID.HasValue And Not Value.HasValue) Then
         m_Key_ID = Value
         NotifyPropertyChanged("Key_ID")
       ElseIf (Value.HasValue AndAlso m_Key_ID.HasValue AndAlso Not Value.Equals(m_Key_ID)) Then
         m_Key_ID = Value
         NotifyPropertyChanged("Key_ID")
       End If
     End Set
   End Property

   Public Property Action_TX As Decimal?
     Get
       If Not m_Action_TX.HasValue Then
         Return Nothing
       Else
         Return m_Action_TX.Value
       End If
     End Get
     Set(Value As Decimal?)
       If (Value.HasValue And Not m_Action_TX.HasValue) Then
         m_Action_TX = Value
         NotifyPropertyChanged("Action_TX")
       ElseIf (m_Action_TX.HasValue And Not Value.HasValue) Then
         m_Action_TX = Value
         NotifyPropertyChanged("Action_TX")
       ElseIf (Value.HasValue AndAlso m_Action_TX.HasValue AndAlso Not Value.Equals(m_Action_TX)) Then
         m_Action_TX = Value
         NotifyPropertyChanged("Action_TX")
       End If
     End Set
   End Property

   Public Property Scancode_NR As Decimal?
     Get
       If Not m_Scancode_NR.HasValue Then
         Return Nothing
       Else
         Return m_Scancode_NR.Value
       End If
     End Get
     Set(Value As Decimal?)
       If (Value.HasValue And Not m_Scancode_NR.HasValue) Then
         m_Scancode_NR = Value
         NotifyPropertyChanged("Scancode_NR")
       ElseIf (m_Scancode_NR.HasValue And Not Value.HasValue) Then
         m_Scancode_NR = Value
         NotifyPropertyChanged("Scancode_NR")
       ElseIf (Value.HasValue AndAlso m_Scancode_NR.HasValue AndAlso Not Value.Equals(m_Scancode_NR)) Then
         m_Scancode_NR = Value
         NotifyPropertyChanged("Scancode_NR")
       End If
     End Set
   End Property

   Public Property Flag_NR As Decimal?
     Get
       If Not m_Flag_NR.HasValue Then
         Return Nothing
       Else
         Return m_Flag_NR.Value
       End If
     End Get
     Set(Value As Decimal?)
       If (Value.HasValue And Not m_Flag_NR.HasValue) Then
         m_Flag_NR = Value
         NotifyPropertyChanged("Flag_NR")
       ElseIf (m_Flag_NR.HasValue And Not Value.HasValue) Then
         m_Flag_NR = Value
         NotifyPropertyChanged("Flag_NR")
       ElseIf (Value.HasValue AndAlso m_Flag_NR.HasValue AndAlso Not Value.Equals(m_Flag_NR)) Then
         m_Flag_NR = Value
         NotifyPropertyChanged("Flag_NR")
       End If
     End Set
   End Property

   Public Property Security_ID As Decimal?
     Get
       If Not m_Security_ID.HasValue Then
         Return Nothing
       Else
         Return m_Security_ID.Value
       End If
     End Get
     Set(Value As Decimal?)
       If (Value.HasValue And Not m_Security_ID.HasValue) Then
         m_Security_ID = Value
         NotifyPropertyChanged("Security_ID")
       ElseIf (m_Security_ID.HasValue And Not Value.HasValue) Then
         m_Security_ID = Value
         NotifyPropertyChanged("Security_ID")
       ElseIf (Value.HasValue AndAlso m_Security_ID.HasValue AndAlso Not Value.Equals(m_Security_ID)) Then
         m_Security_ID = Value
         NotifyPropertyChanged("Security_ID")
       End If
     End Set
   End Property

   Public Property Item_ID As Decimal?
     Get
       If Not m_Item_ID.HasValue Then
         Return Nothing
       Else
         Return m_Item_ID.Value
       End If
     End Get
     Set(Value As Decimal?)
       If (Value.HasValue And Not m_Item_ID.HasValue) Then
         m_Item_ID = Value
         NotifyPropertyChanged("Item_ID")
       ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
         m_Item_ID = Value
         NotifyPropertyChanged("Item_ID")
       ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
         m_Item_ID = Value
         NotifyPropertyChanged("Item_ID")
       End If
     End Set
   End Property

   Public Property RegNum_NR As Decimal?
     Get
       If Not m_RegNum_NR.HasValue Then
         Return Nothing
       Else
         Return m_RegNum_NR.Value
       End If
     End Get
     Set(Value As Decimal?)
       If (Value.HasValue And Not m_RegNum_NR.HasValue) Then
         m_RegNum_NR = Value
         NotifyPropertyChanged("RegNum_NR")
       ElseIf (m_RegNum_NR.HasValue And Not Value.HasValue) Then
         m_RegNum_NR = Value
         NotifyPropertyChanged("RegNum_NR")
       ElseIf (Value.HasValue AndAlso m_RegNum_NR.HasValue AndAlso Not Value.Equals(m_RegNum_NR)) Then
         m_RegNum_NR = Value
         NotifyPropertyChanged("RegNum_NR")
       End If
     End Set
   End Property

   ''' <summary>
   ''' DateTime equality compares ticks and ignores Kind, so assigning the same instant with a
   ''' different Kind leaves the stored value and raises no event.
   ''' </summary>
   Public Property Creat_DT As DateTime?
     Get
       If Not m_Creat_DT.HasValue Then
         Return Nothing
       Else
         Return m_Creat_DT.Value
       End If
     End Get
     Set(Value As DateTime?)
       If (Value.HasValue And Not m_Creat_DT.HasValue) Then
         m_Creat_DT = Value
         NotifyPropertyChanged("Creat_DT")
       ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
         m_Creat_DT = Value
         NotifyPropertyChanged("Creat_DT")
       ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
         m_Creat_DT = Value
         NotifyPropertyChanged("Creat_DT")
       End If
     End Set
   End Property

   ''' <summary>
   ''' Nothing and the empty string count as the same here: moving from Nothing to "" matches no
   ''' branch, so the field keeps Nothing and nothing is raised. The final comparison is ordinal and
   ''' case-sensitive, so changing "a" to "A" stores the new value and notifies. Mod_BY, Activ_YN
   ''' and UPC_TX use the same rules.
   ''' </summary>
   Public Property Creat_BY As String
     Get
       Return m_Creat_BY
     End Get
     Set(Value As String)
       If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
         m_Creat_BY = Value
         NotifyPropertyChanged("Creat_BY")
       ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
         m_Creat_BY = Value
         NotifyPropertyChanged("Creat_BY")
       ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
         m_Creat_BY = Value
         NotifyPropertyChanged("Creat_BY")
       End If
     End Set
   End Property

   Public Property Mod_DT As DateTime?
     Get
       If Not m_Mod_DT.HasValue Then
         Return Nothing
       Else
         Return m_Mod_DT.Value
       End If
     End Get
     Set(Value As DateTime?)
       If (Value.HasValue And Not m_Mod_DT.HasValue) Then
         m_Mod_DT = Value
         NotifyPropertyChanged("Mod_DT")
       ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
         m_Mod_DT = Value
         NotifyPropertyChanged("Mod_DT")
       ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
         m_Mod_DT = Value
         NotifyPropertyChanged("Mod_DT")
       End If
     End Set
   End Property

   Public Property Mod_BY As String
     Get
       Return m_Mod_BY
     End Get
     Set(Value As String)
       If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
         m_Mod_BY = Value
         NotifyPropertyChanged("Mod_BY")
       ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
         m_Mod_BY = Value
         NotifyPropertyChanged("Mod_BY")
       ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
         m_Mod_BY = Value
         NotifyPropertyChanged("Mod_BY")
       End If
     End Set
   End Property

   Public Property Activ_YN As String
     Get
       Return m_Activ_YN
     End Get
     Set(Value As String)
       If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
         m_Activ_YN = Value
         NotifyPropertyChanged("Activ_YN")
       ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
         m_Activ_YN = Value
         NotifyPropertyChanged("Activ_YN")
       ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
         m_Activ_YN = Value
         NotifyPropertyChanged("Activ_YN")
       End If
     End Set
   End Property

   ''' <summary>
   ''' Because of the shared string rule, a dto that supplies "" for a field that is currently
   ''' Nothing leaves it Nothing, and GetDto then sends Nothing back.
   ''' </summary>
   Public Property UPC_TX As String
     Get
       Return m_UPC_TX
     End Get
     Set(Value As String)
       If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX)) Then
         m_UPC_TX = Value
         NotifyPropertyChanged("UPC_TX")
       ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value)) Then
         m_UPC_TX = Value
         NotifyPropertyChanged("UPC_TX")
       ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)) Then
         m_UPC_TX = Value
         NotifyPropertyChanged("UPC_TX")
       End If
     End Set
   End Property

   ''' <summary>
   ''' Each Original property returns the AcceptChanges snapshot, not the BeginEdit one, so it does
   ''' not change during an edit or a cancel.
   ''' </summary>
   Public ReadOnly Property OriginalKey_ID As Decimal?
     Get
       Return m_OrgKey_ID
     End Get
   End Property

   Public ReadOnly Property OriginalAction_TX As Decimal?
     Get
       Return m_OrgAction_TX
     End Get
   End Property

   Public ReadOnly Property OriginalScancode_NR As Decimal?
     Get
       Return m_OrgScancode_NR
     End Get
   End Property

   Public ReadOnly Property OriginalFlag_NR As Decimal?
     Get
       Return m_OrgFlag_NR
     End Get
   End Property

   Public ReadOnly Property OriginalSecurity_ID As Decimal?
     Get
       Return m_OrgSecurity_ID
     End Get
   End Property

   Public ReadOnly Property OriginalItem_ID As Decimal?
     Get
       Return m_OrgItem_ID
     End Get
   End Property

   Public ReadOnly Property OriginalRegNum_NR As Decimal?
     Get
       Return m_OrgRegNum_NR
     End Get
   End Property

   Public ReadOnly Property OriginalCreat_DT As DateTime?
     Get
       Return m_OrgCreat_DT
     End Get
   End Property

   Public ReadOnly Property OriginalCreat_BY As String
     Get
       Return m_OrgCreat_BY
     End Get
   End Property

   Public ReadOnly Property OriginalMod_DT As DateTime?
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

   Public ReadOnly Property OriginalUPC_TX As String
     Get
       Return m_OrgUPC_TX
     End Get
   End Property

   ''' <summary>
   ''' Boxing a Key_ID with no value yields Nothing, so an object without a key reports Nothing as
   ''' its PkId.
   ''' </summary>
   Public Overrides ReadOnly Property PkId As Object
     Get
       Return Key_ID
     End Get
   End Property

   ''' <summary>
   ''' Accepting is the default, so after this overload the Original properties match the loaded
   ''' values.
   ''' </summary>
   Public Sub LoadDataFromDto(dto As dtoKeyMap)
     LoadDataFromDto(dto, True)
   End Sub

   ''' <summary>
   ''' With Accept False the Org fields keep their earlier values, so the loaded values still differ
   ''' from the originals until AcceptChanges runs. LoadDataInChildDtos runs after the optional
   ''' accept in both cases.
   ''' </summary>
   Public Sub LoadDataFromDto(dto As dtoKeyMap, Accept As Boolean)

     StartDataLoad()

     ' A Nothing dto fails with a NullReferenceException at the next line, after m_Dto has been
     ' cleared but before any field has changed.
     m_Dto = dto
     DtoGUID = dto.DtoGUID
     Me.IsDeleted = dto.IsDeleted
     ' Values pass through the property setters rather than the fields, so the equality rules
     ' apply: a value equal to the current one is not stored and raises no PropertyChanged.
     Key_ID = dto.Key_ID
     Action_TX = dto.Action_TX
     Scancode_NR = dto.Scancode_NR
     Flag_NR = dto.Flag_NR
     Security_ID = dto.Security_ID
     Item_ID = dto.Item_ID
     RegNum_NR = dto.RegNum_NR
     Creat_DT = dto.Creat_DT
     Creat_BY = dto.Creat_BY
     Mod_DT = dto.Mod_DT
     Mod_BY = dto.Mod_BY
     Activ_YN = dto.Activ_YN
     UPC_TX = dto.UPC_TX

     EndDataLoad()

     If Accept Then
       AcceptChanges()
     End If

     LoadDataInChildDtos()

   End Sub

   ''' <summary>
   ''' Each call creates a new dto and replaces m_Dto. IsInserted takes precedence, so an inserted
   ''' object that also has changes gets only IsInserted set. This method does not assign HasChanges
   ''' in that case.
   ''' </summary>
   Public Function GetDto() As dtoKeyMap

     m_Dto = New dtoKeyMap()
     m_Dto.DtoGUID = DtoGUID
     m_Dto.IsDeleted = IsDeleted
     If IsInserted Then
       m_Dto.IsInserted = True
     ElseIf HasChanges Then
       m_Dto.HasChanges = True
     End If

     ' The getters return the fields unchanged, so the dto receives the live values, including any
     ' unaccepted edits, not the Original ones.
     m_Dto.Key_ID = Key_ID
     m_Dto.Action_TX = Action_TX
     m_Dto.Scancode_NR = Scancode_NR
     m_Dto.Flag_NR = Flag_NR
     m_Dto.Security_ID = Security_ID
     m_Dto.Item_ID = Item_ID
     m_Dto.RegNum_NR = RegNum_NR
     m_Dto.Creat_DT = Creat_DT
     m_Dto.Creat_BY = Creat_BY
     m_Dto.Mod_DT = Mod_DT
     m_Dto.Mod_BY = Mod_BY
     m_Dto.Activ_YN = Activ_YN
     m_Dto.UPC_TX = UPC_TX

     ' Runs after m_Dto points at the new instance, so any child dtos it collects attach to the
     ' dto this call returns.
     GetChildDtos()

     Return m_Dto

   End Function

   ''' <summary>
   ''' Copies only the thirteen field values, through the setters, onto an object from the
   ''' parameterless constructor. DtoGUID, the parent list, the Old and Org snapshots and the
   ''' inherited flags are not copied, so every Original property of the clone is Nothing.
   ''' </summary>
   Public Function GetClone() As KeyMap

     Dim result = New KeyMap()
     result.Key_ID = Me.Key_ID
     result.Action_TX = Me.Action_TX
     result.Scancode_NR = Me.Scancode_NR
     result.Flag_NR = Me.Flag_NR
     result.Security_ID = Me.Security_ID
     result.Item_ID = Me.Item_ID
     result.RegNum_NR = Me.RegNum_NR
     result.Creat_DT = Me.Creat_DT
     result.Creat_BY = Me.Creat_BY
     result.Mod_DT = Me.Mod_DT
     result.Mod_BY = Me.Mod_BY
     result.Activ_YN = Me.Activ_YN
     result.UPC_TX = Me.UPC_TX

     Return result

   End Function

 End Class
