' Holds one UPC record (its text, item link, flags, audit fields and cloud sync id and date) as an
' editable business object that keeps three sets of values: the current ones, a rollback copy
' taken by BeginEdit for CancelEdit, and an accepted copy taken by AcceptChanges and exposed by
' the Original properties. Values come in through LoadDataFromDto, which runs each property setter
' between StartDataLoad and EndDataLoad and then accepts by default. They go out through GetDto,
' which builds a fresh dtoUPC carrying the current values and the inserted or changed flag. Each
' setter calls NotifyPropertyChanged only when the stored value really changes, and CancelEdit on
' a new object also takes it out of its parent UPCCollection.
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel

''' <summary>
''' Undo, accept, load and notify steps come from BaseBizDataObject; this class supplies the
''' per-field copies each of them needs.
''' </summary>
Public Class UPC

   Inherits BaseBizDataObject


   ''' <summary>
   ''' Each default is assigned through its property setter, so it raises NotifyPropertyChanged when
   ''' the field was empty or different. For example, on a fresh object m_Primary_YN is Nothing, so
   ''' "N" takes the first-time-set branch and is stored and announced.
   ''' </summary>
   Public Overrides Sub LoadDefaults()
      Ref_UPC_CD = "UPC"
      Primary_YN = "N"
      Activ_YN = "Y"


   End Sub

   ''' <summary>
   ''' Adds no UPC-specific checks and defers entirely to the base rule set.
   ''' </summary>
   Protected Overrides Sub Validate(ByVal prop As String)
      MyBase.Validate(prop)

   End Sub

   ''' <summary>
   ''' Plain flag with no notification, and it is not copied by AcceptChanges, BeginEdit, GetDto or
   ''' GetClone, so it is lost on a round trip through a dto or a clone.
   ''' </summary>
   Dim _ForceUpdated_TF As Boolean

   Public Property ForceUpdated_TF As Boolean
      Get
         Return _ForceUpdated_TF
      End Get
      Set(value As Boolean)
         _ForceUpdated_TF = value
      End Set
   End Property
   ''' <summary>
   ''' Like _ForceUpdated_TF, these two values are held only on this object and are left out of the
   ''' snapshots, the dto and the clone.
   ''' </summary>
   Dim _Parent_Item_ID As Integer
   Dim _Store_Catalog_ID As Integer

   Public Property Parent_Item_ID As Integer
      Get
         Return _Parent_Item_ID
      End Get
      Set(value As Integer)
         _Parent_Item_ID = value
      End Set
   End Property
   Public Property Store_Catalog_ID As Integer
      Get
         Return _Store_Catalog_ID
      End Get
      Set(value As Integer)
         _Store_Catalog_ID = value
      End Set
   End Property


   ''' <summary>
   ''' Relies on the base LoadNew to prepare a new object; the field-by-field constructor below does
   ''' not call it.
   ''' </summary>
   Public Sub New()
      LoadNew()
   End Sub

   ''' <summary>
   ''' Writes the fields directly rather than through the setters, so no change notifications are
   ''' raised and the Original values stay Nothing until AcceptChanges is called. DtoGUID and
   ''' ParentList are not assigned here.
   ''' </summary>
   Public Sub New( _
    ByVal nUPC_ID As System.Nullable(Of Decimal), _
    ByVal nUPC_TX As String, _
    ByVal nItem_ID As System.Nullable(Of Decimal), _
    ByVal nPrimary_YN As String, _
    ByVal nRef_UPC_CD As String, _
    ByVal nCreat_DT As System.Nullable(Of Date), _
    ByVal nCreat_BY As String, _
    ByVal nMod_DT As System.Nullable(Of Date), _
    ByVal nMod_BY As String, _
    ByVal nActiv_YN As String, _
    ByVal nStoreLiveCloud_UPC_ID As System.Nullable(Of Decimal), _
    ByVal nStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date))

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
      m_StoreLiveCloud_UPC_ID = nStoreLiveCloud_UPC_ID
      m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT

   End Sub

   ''' <summary>
   ''' Friend so the collection can set it without the property; CancelEdit uses it to drop a new,
   ''' unsaved row from the list.
   ''' </summary>
   Friend m_ParentList As UPCCollection

   Public Property ParentList() As UPCCollection
      Get
         Return m_ParentList
      End Get
      Set(ByVal Value As UPCCollection)
         m_ParentList = Value
      End Set
   End Property

   ''' <summary>
   ''' The snapshot is copied before the base call, so the Original properties already report the
   ''' accepted values when the base finishes its own accept step.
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
      m_OrgStoreLiveCloud_UPC_ID = m_StoreLiveCloud_UPC_ID
      m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

      MyBase.AcceptChanges()
   End Sub
   ''' <summary>
   ''' Copies are taken only on the first call of an edit, so a repeated BeginEdit does not
   ''' overwrite them. For example, BeginEdit with UPC_TX "A", set "B", BeginEdit again, set "C",
   ''' then CancelEdit restores "A", not "B".
   ''' </summary>
   Public Overrides Sub BeginEdit()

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
         m_OldStoreLiveCloud_UPC_ID = m_StoreLiveCloud_UPC_ID
         m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

      End If
      m_Editing = True
   End Sub


   ''' <summary>
   ''' Restores the fields directly, bypassing the setters, so bound listeners get no per-property
   ''' notification for the rollback.
   ''' </summary>
   Public Overrides Sub CancelEdit()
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
         m_StoreLiveCloud_UPC_ID = m_OldStoreLiveCloud_UPC_ID
         m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT

      End If

      ' This removal sits outside the m_Editing check, so a new object is taken out of its parent
      ' list even when CancelEdit is called without a prior BeginEdit.
      If m_NewObject Then
         If Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
         End If
      End If

      m_Editing = False
   End Sub

   ' member variables
   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Holds the dto last loaded or last built; GetDto replaces it with a new instance on every
   ''' call.
   ''' </summary>
   Private m_Dto As dtoUPC

   ''' <summary>
   ''' Current values, read and written by the properties below.
   ''' </summary>
   Private m_UPC_ID As System.Nullable(Of Decimal)
   Private m_UPC_TX As String
   Private m_Item_ID As System.Nullable(Of Decimal)
   Private m_Primary_YN As String
   Private m_Ref_UPC_CD As String
   Private m_Creat_DT As System.Nullable(Of Date)
   Private m_Creat_BY As String
   Private m_Mod_DT As System.Nullable(Of Date)
   Private m_Mod_BY As String
   Private m_Activ_YN As String
   Private m_StoreLiveCloud_UPC_ID As System.Nullable(Of Decimal)
   Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date)


   ''' <summary>
   ''' Rollback copy filled by BeginEdit and written back by CancelEdit.
   ''' </summary>
   Private m_OldUPC_ID As System.Nullable(Of Decimal)
   Private m_OldUPC_TX As String
   Private m_OldItem_ID As System.Nullable(Of Decimal)
   Private m_OldPrimary_YN As String
   Private m_OldRef_UPC_CD As String
   Private m_OldCreat_DT As System.Nullable(Of Date)
   Private m_OldCreat_BY As String
   Private m_OldMod_DT As System.Nullable(Of Date)
   Private m_OldMod_BY As String
   Private m_OldActiv_YN As String
   Private m_OldStoreLiveCloud_UPC_ID As System.Nullable(Of Decimal)
   Private m_OldStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date)


   ''' <summary>
   ''' Accepted copy filled by AcceptChanges and read by the Original properties.
   ''' </summary>
   Private m_OrgUPC_ID As System.Nullable(Of Decimal)
   Private m_OrgUPC_TX As String
   Private m_OrgItem_ID As System.Nullable(Of Decimal)
   Private m_OrgPrimary_YN As String
   Private m_OrgRef_UPC_CD As String
   Private m_OrgCreat_DT As System.Nullable(Of Date)
   Private m_OrgCreat_BY As String
   Private m_OrgMod_DT As System.Nullable(Of Date)
   Private m_OrgMod_BY As String
   Private m_OrgActiv_YN As String
   Private m_OrgStoreLiveCloud_UPC_ID As System.Nullable(Of Decimal)
   Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date)


   'property access 
   Public Property DtoGUID() As Guid
      Get
         Return m_DtoGUID
      End Get
      Set(ByVal Value As Guid)
         m_DtoGUID = Value
      End Set
   End Property
   ''' <summary>
   ''' Returning Nothing when there is no value gives the same result as returning the field itself.
   ''' </summary>
   Public Property UPC_ID() As System.Nullable(Of Decimal)
      Get
         If Not m_UPC_ID.HasValue Then Return Nothing
         Return m_UPC_ID.Value
      End Get
      Set(ByVal Value As System.Nullable(Of Decimal))
         ' There are three cases in which the value changes: empty to value, value to empty, and
         ' value to a different value. For example, Nothing to 5 notifies, 5 to Nothing notifies,
         ' 5 to 7 notifies, and 5 to 5 or Nothing to Nothing does nothing. Decimal equality
         ' compares numeric value, so 5.0 to 5.00 also does nothing.
         If Value.HasValue And Not m_UPC_ID.HasValue Then ' first time set
            m_UPC_ID = Value
            NotifyPropertyChanged("UPC_ID")
         Else
            If Not Value.HasValue And m_UPC_ID.HasValue Then  ' first time set to nothing
               m_UPC_ID = Value
               NotifyPropertyChanged("UPC_ID")
            Else
               If Value.HasValue AndAlso m_UPC_ID.HasValue AndAlso Not Value.Equals(m_UPC_ID) Then
                  m_UPC_ID = Value
                  NotifyPropertyChanged("UPC_ID")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' The same three cases as UPC_ID, but null and "" count as one empty state. A field holding
   ''' Nothing that is set to "" keeps Nothing with no notification, and the reverse keeps "" the
   ''' same way.
   ''' </summary>
   Public Property UPC_TX() As String
      Get
         Return m_UPC_TX
      End Get
      Set(ByVal Value As String)
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then ' first time set
            m_UPC_TX = Value
            NotifyPropertyChanged("UPC_TX")
         Else
            If String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_UPC_TX) Then  ' first time set to nothing
               m_UPC_TX = Value
               NotifyPropertyChanged("UPC_TX")
            Else
               ' String.Equals here is ordinal and case-sensitive, so changing "abc" to "ABC" is
               ' stored and notified.
               If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX) Then
                  m_UPC_TX = Value
                  NotifyPropertyChanged("UPC_TX")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_ID rule: a notification is raised only when the nullable item link gains,
   ''' loses or changes its value.
   ''' </summary>
   Public Property Item_ID() As System.Nullable(Of Decimal)
      Get
         If Not m_Item_ID.HasValue Then Return Nothing
         Return m_Item_ID.Value
      End Get
      Set(ByVal Value As System.Nullable(Of Decimal))
         If Value.HasValue And Not m_Item_ID.HasValue Then ' first time set
            m_Item_ID = Value
            NotifyPropertyChanged("Item_ID")
         Else
            If Not Value.HasValue And m_Item_ID.HasValue Then  ' first time set to nothing
               m_Item_ID = Value
               NotifyPropertyChanged("Item_ID")
            Else
               If Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                  m_Item_ID = Value
                  NotifyPropertyChanged("Item_ID")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_TX rule, so a different casing such as "y" versus "Y" counts as a change.
   ''' </summary>
   Public Property Primary_YN() As String
      Get
         Return m_Primary_YN
      End Get
      Set(ByVal Value As String)
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Primary_YN) Then ' first time set
            m_Primary_YN = Value
            NotifyPropertyChanged("Primary_YN")
         Else
            If String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Primary_YN) Then  ' first time set to nothing
               m_Primary_YN = Value
               NotifyPropertyChanged("Primary_YN")
            Else
               If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_YN) AndAlso Not Value.Equals(m_Primary_YN) Then
                  m_Primary_YN = Value
                  NotifyPropertyChanged("Primary_YN")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_TX rule; LoadDefaults sets it to "UPC" through this setter.
   ''' </summary>
   Public Property Ref_UPC_CD() As String
      Get
         Return m_Ref_UPC_CD
      End Get
      Set(ByVal Value As String)
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_UPC_CD) Then ' first time set
            m_Ref_UPC_CD = Value
            NotifyPropertyChanged("Ref_UPC_CD")
         Else
            If String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_UPC_CD) Then  ' first time set to nothing
               m_Ref_UPC_CD = Value
               NotifyPropertyChanged("Ref_UPC_CD")
            Else
               If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_UPC_CD) AndAlso Not Value.Equals(m_Ref_UPC_CD) Then
                  m_Ref_UPC_CD = Value
                  NotifyPropertyChanged("Ref_UPC_CD")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_ID rule. Date equality compares ticks only, so two values at the same instant
   ''' that differ only in Kind count as unchanged.
   ''' </summary>
   Public Property Creat_DT() As System.Nullable(Of Date)
      Get
         If Not m_Creat_DT.HasValue Then Return Nothing
         Return m_Creat_DT.Value
      End Get
      Set(ByVal Value As System.Nullable(Of Date))
         If Value.HasValue And Not m_Creat_DT.HasValue Then ' first time set
            m_Creat_DT = Value
            NotifyPropertyChanged("Creat_DT")
         Else
            If Not Value.HasValue And m_Creat_DT.HasValue Then  ' first time set to nothing
               m_Creat_DT = Value
               NotifyPropertyChanged("Creat_DT")
            Else
               If Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                  m_Creat_DT = Value
                  NotifyPropertyChanged("Creat_DT")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_TX rule for the creating user text.
   ''' </summary>
   Public Property Creat_BY() As String
      Get
         Return m_Creat_BY
      End Get
      Set(ByVal Value As String)
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then ' first time set
            m_Creat_BY = Value
            NotifyPropertyChanged("Creat_BY")
         Else
            If String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then  ' first time set to nothing
               m_Creat_BY = Value
               NotifyPropertyChanged("Creat_BY")
            Else
               If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                  m_Creat_BY = Value
                  NotifyPropertyChanged("Creat_BY")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the same nullable rule as Creat_DT.
   ''' </summary>
   Public Property Mod_DT() As System.Nullable(Of Date)
      Get
         If Not m_Mod_DT.HasValue Then Return Nothing
         Return m_Mod_DT.Value
      End Get
      Set(ByVal Value As System.Nullable(Of Date))
         If Value.HasValue And Not m_Mod_DT.HasValue Then ' first time set
            m_Mod_DT = Value
            NotifyPropertyChanged("Mod_DT")
         Else
            If Not Value.HasValue And m_Mod_DT.HasValue Then  ' first time set to nothing
               m_Mod_DT = Value
               NotifyPropertyChanged("Mod_DT")
            Else
               If Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                  m_Mod_DT = Value
                  NotifyPropertyChanged("Mod_DT")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_TX rule for the modifying user text.
   ''' </summary>
   Public Property Mod_BY() As String
      Get
         Return m_Mod_BY
      End Get
      Set(ByVal Value As String)
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then ' first time set
            m_Mod_BY = Value
            NotifyPropertyChanged("Mod_BY")
         Else
            If String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then  ' first time set to nothing
               m_Mod_BY = Value
               NotifyPropertyChanged("Mod_BY")
            Else
               If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                  m_Mod_BY = Value
                  NotifyPropertyChanged("Mod_BY")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_TX rule; LoadDefaults sets it to "Y" through this setter.
   ''' </summary>
   Public Property Activ_YN() As String
      Get
         Return m_Activ_YN
      End Get
      Set(ByVal Value As String)
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then ' first time set
            m_Activ_YN = Value
            NotifyPropertyChanged("Activ_YN")
         Else
            If String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then  ' first time set to nothing
               m_Activ_YN = Value
               NotifyPropertyChanged("Activ_YN")
            Else
               If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                  m_Activ_YN = Value
                  NotifyPropertyChanged("Activ_YN")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the UPC_ID rule for the cloud-side id.
   ''' </summary>
   Public Property StoreLiveCloud_UPC_ID() As System.Nullable(Of Decimal)
      Get
         If Not m_StoreLiveCloud_UPC_ID.HasValue Then Return Nothing
         Return m_StoreLiveCloud_UPC_ID.Value
      End Get
      Set(ByVal Value As System.Nullable(Of Decimal))
         If Value.HasValue And Not m_StoreLiveCloud_UPC_ID.HasValue Then ' first time set
            m_StoreLiveCloud_UPC_ID = Value
            NotifyPropertyChanged("StoreLiveCloud_UPC_ID")
         Else
            If Not Value.HasValue And m_StoreLiveCloud_UPC_ID.HasValue Then  ' first time set to nothing
               m_StoreLiveCloud_UPC_ID = Value
               NotifyPropertyChanged("StoreLiveCloud_UPC_ID")
            Else
               If Value.HasValue AndAlso m_StoreLiveCloud_UPC_ID.HasValue AndAlso Not Value.Equals(m_StoreLiveCloud_UPC_ID) Then
                  m_StoreLiveCloud_UPC_ID = Value
                  NotifyPropertyChanged("StoreLiveCloud_UPC_ID")
               End If
            End If
         End If
      End Set
   End Property
   ''' <summary>
   ''' Follows the Creat_DT rule for the cloud sync timestamp.
   ''' </summary>
   Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of Date)
      Get
         If Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then Return Nothing
         Return m_StoreLiveCloud_LastLocalUpdate_DT.Value
      End Get
      Set(ByVal Value As System.Nullable(Of Date))
         If Value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then ' first time set
            m_StoreLiveCloud_LastLocalUpdate_DT = Value
            NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
         Else
            If Not Value.HasValue And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then  ' first time set to nothing
               m_StoreLiveCloud_LastLocalUpdate_DT = Value
               NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            Else
               If Value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso Not Value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
                  m_StoreLiveCloud_LastLocalUpdate_DT = Value
                  NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
               End If
            End If
         End If
      End Set
   End Property

   ''' <summary>
   ''' These read-only values come from the last AcceptChanges and stay Nothing until it has run at
   ''' least once, for example after the field-by-field constructor.
   ''' </summary>
   Public ReadOnly Property OriginalUPC_ID() As System.Nullable(Of Decimal)
      Get
         Return m_OrgUPC_ID
      End Get
   End Property
   Public ReadOnly Property OriginalUPC_TX() As String
      Get
         Return m_OrgUPC_TX
      End Get
   End Property
   Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
      Get
         Return m_OrgItem_ID
      End Get
   End Property
   Public ReadOnly Property OriginalPrimary_YN() As String
      Get
         Return m_OrgPrimary_YN
      End Get
   End Property
   Public ReadOnly Property OriginalRef_UPC_CD() As String
      Get
         Return m_OrgRef_UPC_CD
      End Get
   End Property
   Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
      Get
         Return m_OrgCreat_DT
      End Get
   End Property
   Public ReadOnly Property OriginalCreat_BY() As String
      Get
         Return m_OrgCreat_BY
      End Get
   End Property
   Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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
   Public ReadOnly Property OriginalStoreLiveCloud_UPC_ID() As System.Nullable(Of Decimal)
      Get
         Return m_OrgStoreLiveCloud_UPC_ID
      End Get
   End Property
   Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of Date)
      Get
         Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
      End Get
   End Property

   ''' <summary>
   ''' UPC_ID is boxed as Object; a Nullable without a value boxes to Nothing, so an object with no
   ''' id yet reports a Nothing key.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
      Get
         Return UPC_ID
      End Get
   End Property

   ''' <summary>
   ''' Accepts the loaded values by default, so the Original properties match the dto afterwards.
   ''' </summary>
   Public Shadows Sub LoadDataFromDto(ByVal dto As dtoUPC)

      LoadDataFromDto(dto, True)

   End Sub

   ''' <summary>
   ''' Passing False leaves the accepted copy unchanged, so the Original properties still hold the
   ''' earlier values after the load.
   ''' </summary>
   Public Shadows Sub LoadDataFromDto(ByVal dto As dtoUPC, Accept As Boolean)
      ' this is where you unpack the dto.

      StartDataLoad()

      m_Dto = dto

      ' The dto's identity and deleted flag are copied before the field values.
      DtoGUID = dto.DtoGUID
      IsDeleted = dto.IsDeleted


      ' Each field goes through its setter, so only values that really differ are stored and
      ' notified. A "" from the dto does not replace a Nothing already held, and the reverse holds
      ' too.
      UPC_ID = dto.UPC_ID
      UPC_TX = dto.UPC_TX
      Item_ID = dto.Item_ID
      Primary_YN = dto.Primary_YN
      Ref_UPC_CD = dto.Ref_UPC_CD
      Creat_DT = dto.Creat_DT
      Creat_BY = dto.Creat_BY
      Mod_DT = dto.Mod_DT
      Mod_BY = dto.Mod_BY
      Activ_YN = dto.Activ_YN
      StoreLiveCloud_UPC_ID = dto.StoreLiveCloud_UPC_ID
      StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT


      EndDataLoad()

      ' Accepting happens after EndDataLoad, so the accepted copy is taken from the fully loaded
      ' values.
      If Accept Then
         AcceptChanges()
      End If

      ' Child dtos are loaded last, after this object's own fields and its accepted copy are in
      ' place.
      LoadDataInChildDtos()

   End Sub

   ''' <summary>
   ''' Builds a new dtoUPC on every call rather than reusing the loaded one, so changes made to an
   ''' earlier returned dto are not seen here.
   ''' </summary>
   Public Shadows Function GetDto() As dtoUPC

      ' you don't need to set a key here unless the object is new -
      ' in which case your key management system should have assigned
      ' you one in the class constructor.

      m_Dto = New dtoUPC()
      m_Dto.DtoGUID = DtoGUID
      m_Dto.IsDeleted = IsDeleted

      ' IsInserted takes precedence: an inserted object never sets HasChanges on the dto, even
      ' when it has edits, so its state goes out as inserted only.
      If IsInserted Then
         m_Dto.IsInserted = True
      Else
         If HasChanges Then
            m_Dto.HasChanges = True
         End If
      End If


      ' Values are read through the getters, so an empty nullable is sent as Nothing.
      m_Dto.UPC_ID = UPC_ID
      m_Dto.UPC_TX = UPC_TX
      m_Dto.Item_ID = Item_ID
      m_Dto.Primary_YN = Primary_YN
      m_Dto.Ref_UPC_CD = Ref_UPC_CD
      m_Dto.Creat_DT = Creat_DT
      m_Dto.Creat_BY = Creat_BY
      m_Dto.Mod_DT = Mod_DT
      m_Dto.Mod_BY = Mod_BY
      m_Dto.Activ_YN = Activ_YN
      m_Dto.StoreLiveCloud_UPC_ID = StoreLiveCloud_UPC_ID
      m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT

      ' Child dtos are gathered after this object's own fields have been written to m_Dto.
      GetChildDtos() ' make room for its kids

      Return m_Dto
   End Function

   ''' <summary>
   ''' The clone gets a new DtoGUID, so it is not tied to the source's dto. It starts through New
   ''' and its LoadNew and then sets each field through the setters. ParentList, the accepted and
   ''' rollback copies, IsDeleted, ForceUpdated_TF, Parent_Item_ID and Store_Catalog_ID are not
   ''' carried over.
   ''' </summary>
   Public Shadows Function GetClone() As UPC

      Return New UPC() With _
         {.DtoGUID = System.Guid.NewGuid, _
          .UPC_ID = UPC_ID, _
          .UPC_TX = UPC_TX, _
          .Item_ID = Item_ID, _
          .Primary_YN = Primary_YN, _
          .Ref_UPC_CD = Ref_UPC_CD, _
          .Creat_DT = Creat_DT, _
          .Creat_BY = Creat_BY, _
          .Mod_DT = Mod_DT, _
          .Mod_BY = Mod_BY, _
          .Activ_YN = Activ_YN, _
          .StoreLiveCloud_UPC_ID = StoreLiveCloud_UPC_ID, _
          .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT}

   End Function


End Class
