''' <summary>
''' Holds thirteen nullable values (Decimal ids, strings and dates) as a change-tracked object that
''' is filled from, and written back to, a PosCommon.dtoV_OptionValue. Data enters through
''' LoadDataFromDto, which routes each DTO field through the property setters between the base
''' StartDataLoad and EndDataLoad calls. By default it then calls AcceptChanges, which copies the
''' current values into the Org fields read by the Original* properties. Edits are bracketed by
''' BeginEdit, which copies the fields into the Old set once per edit, and CancelEdit, which
''' restores them and removes a new object from its parent collection. GetDto sends the current
''' values back out with an inserted-or-changed flag, and GetClone copies the values into a new
''' instance with a fresh DtoGUID.
''' </summary>
Public Class V_OptionValue
  Inherits GalriVik.BaseBizDataObject

#Region "Filter"
  ''' <summary>
  ''' These filter members sit outside the tracked field set: AcceptChanges, BeginEdit, CancelEdit,
  ''' LoadDataFromDto, GetDto and GetClone never read or write them, so they are not snapshotted,
  ''' restored, sent in the DTO or copied to a clone.
  ''' </summary>
  Public Property OpenBuildList As String = "Open Build List"
  Public Property FilterItems As String = "Filter Items"
  Public Property Selected As Boolean = False
  ''' <summary>
  ''' The As New initializer gives each instance its own list, so it is not Nothing unless something
  ''' assigns Nothing to it.
  ''' </summary>
  Public Property OrValueIDs As New List(Of Integer)
#End Region

#Region " Public Constructors "
  ''' <summary>
  ''' Calls the base LoadNew; none of the thirteen tracked fields is assigned here.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub
  ''' <summary>
  ''' Assigns the fields directly rather than through the setters, so NotifyPropertyChanged is not
  ''' called and an empty string is kept exactly as passed (a setter would not replace Nothing with
  ''' ""). The Org baseline is not filled here, so call AcceptChanges if the Original* properties
  ''' should match these values.
  ''' </summary>
  Public Sub New(
           ByVal nOptions_Value_ID As System.Nullable(Of Decimal),
           ByVal nName_TX As System.String,
           ByVal nCreat_DT As System.Nullable(Of DateTime),
           ByVal nCreat_BY As System.String,
           ByVal nMod_DT As System.Nullable(Of DateTime),
           ByVal nMod_BY As System.String,
           ByVal nActiv_YN As System.String,
           ByVal nCategory_Activ_YN As System.String,
           ByVal nStore_ID As System.Nullable(Of Decimal),
           ByVal nOptions_Category_ID As System.Nullable(Of Decimal),
           ByVal nOptions_Category_Name_TX As System.String,
           ByVal nLookupValue As System.String,
           ByVal nShow_On_POS_YN As System.String
       )
    m_Options_Value_ID = nOptions_Value_ID
    m_Name_TX = nName_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Category_Activ_YN = nCategory_Activ_YN
    m_Store_ID = nStore_ID
    m_Options_Category_ID = nOptions_Category_ID
    m_Options_Category_Name_TX = nOptions_Category_Name_TX
    m_LookupValue = nLookupValue
    m_Show_On_POS_YN = nShow_On_POS_YN
  End Sub
#End Region
#Region " Parent Object Properties "
  ''' <summary>
  ''' Friend access lets code in the same assembly set it without the property; within this class
  ''' only CancelEdit reads it, to remove a cancelled new object from that list.
  ''' </summary>
  Friend m_ParentList As V_OptionValueCollection

  Public Property ParentList() As V_OptionValueCollection
    Get
      Return Me.m_ParentList
    End Get
    Set(ByVal Value As V_OptionValueCollection)
      Me.m_ParentList = Value
    End Set
  End Property

#End Region

#Region " Public Methods "
  ''' <summary>
  ''' Makes the current values the new baseline: until the next call, each Original* property
  ''' returns what its matching property returns now. The Org copies are taken before the base
  ''' AcceptChanges runs.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgOptions_Value_ID = m_Options_Value_ID
    m_OrgName_TX = m_Name_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgCategory_Activ_YN = m_Category_Activ_YN
    m_OrgStore_ID = m_Store_ID
    m_OrgOptions_Category_ID = m_Options_Category_ID
    m_OrgOptions_Category_Name_TX = m_Options_Category_Name_TX
    m_OrgLookupValue = m_LookupValue
    m_OrgShow_On_POS_YN = m_Show_On_POS_YN
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' The snapshot is taken only on the first call of an edit: while m_Editing is True, a second
  ''' BeginEdit keeps the earlier snapshot. Example: Name_TX is A, BeginEdit, set B, BeginEdit
  ''' again, set C, then CancelEdit gives back A, not B.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldOptions_Value_ID = m_Options_Value_ID
      m_OldName_TX = m_Name_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldCategory_Activ_YN = m_Category_Activ_YN
      m_OldStore_ID = m_Store_ID
      m_OldOptions_Category_ID = m_Options_Category_ID
      m_OldOptions_Category_Name_TX = m_Options_Category_Name_TX
      m_OldLookupValue = m_LookupValue
      m_OldShow_On_POS_YN = m_Show_On_POS_YN
    End If
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the Old snapshot only while an edit is open. The fields are written directly, so no
  ''' property-change notification is raised for the restored values.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Options_Value_ID = m_OldOptions_Value_ID
      m_Name_TX = m_OldName_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Category_Activ_YN = m_OldCategory_Activ_YN
      m_Store_ID = m_OldStore_ID
      m_Options_Category_ID = m_OldOptions_Category_ID
      m_Options_Category_Name_TX = m_OldOptions_Category_Name_TX
      m_LookupValue = m_OldLookupValue
      m_Show_On_POS_YN = m_OldShow_On_POS_YN
    End If
    ' This check runs whether or not an edit was open, so a new object that has a parent list is
    ' removed from it on every CancelEdit.
    If m_NewObject And (m_ParentList IsNot Nothing) Then
      m_ParentList.Remove(Me)
    End If
    m_Editing = False
  End Sub

#End Region

#Region " Public Properties "
#Region " Object Properties "
  ''' <summary>
  ''' DtoGUID pairs this object with a DTO: LoadDataFromDto copies it in, GetDto copies it out, and
  ''' GetClone gives the copy Guid.NewGuid, so a clone never shares the source's value.
  ''' </summary>
  Private m_DtoGUID As Guid
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' Holds the DTO last passed to LoadDataFromDto or last built by GetDto; each GetDto call
  ''' replaces it.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_OptionValue

  ''' <summary>
  ''' Current values. The Old fields below hold the BeginEdit snapshot, and the Org fields hold the
  ''' AcceptChanges baseline.
  ''' </summary>
  Private m_Options_Value_ID As System.Nullable(Of Decimal)
  Private m_Name_TX As System.String
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Creat_BY As System.String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As System.String
  Private m_Activ_YN As System.String
  Private m_Category_Activ_YN As System.String
  Private m_Store_ID As System.Nullable(Of Decimal)
  Private m_Options_Category_ID As System.Nullable(Of Decimal)
  Private m_Options_Category_Name_TX As System.String
  Private m_LookupValue As System.String
  Private m_Show_On_POS_YN As System.String


  ''' <summary>
  ''' Optional Categories
  ''' </summary>
  Public Property Options_Value_ID() As System.Nullable(Of Decimal)
    Get
      ' Returns Nothing when no value is held, otherwise a Nullable with the same Decimal;
      ' Nullable is a value type, so the caller gets a copy.
      If m_Options_Value_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of Decimal)(m_Options_Value_ID.Value)
      End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      ' The three branches cover Nothing to value, value to Nothing, and value to a different
      ' value. An equal value falls through all three, so nothing is assigned and
      ' NotifyPropertyChanged is not called. Decimal equality is numeric: setting 1.0 over a
      ' stored 1.00 compares equal and is ignored, so 1.00 stays stored.
      If (value IsNot Nothing) And (m_Options_Value_ID Is Nothing) Then
        m_Options_Value_ID = value
        NotifyPropertyChanged("Options_Value_ID")
      ElseIf (m_Options_Value_ID IsNot Nothing) And (value Is Nothing) Then
        m_Options_Value_ID = value
        NotifyPropertyChanged("Options_Value_ID")
      ElseIf (value IsNot Nothing) AndAlso (m_Options_Value_ID IsNot Nothing) AndAlso (Not (value.Equals(m_Options_Value_ID))) Then
        m_Options_Value_ID = value
        NotifyPropertyChanged("Options_Value_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Display Value for CB and Lables
  ''' </summary>
  Public Property Name_TX() As System.String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal value As System.String)
      ' IsNullOrEmpty treats Nothing and "" alike, so switching between them matches no branch:
      ' setting "" over Nothing leaves Nothing stored. The last branch uses ordinal,
      ' case-sensitive String.Equals, so changing "y" to "Y" counts as a change and raises
      ' NotifyPropertyChanged.
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Name_TX)) Then
        m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not (String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(value)) Then
        m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_Name_TX))) AndAlso _
              (value.Equals(m_Name_TX) = False)) Then
        m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  Public Property Creat_DT() As System.Nullable(Of DateTime)
    Get
      If m_Creat_DT Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
      End If
    End Get
    Set(ByVal value As System.Nullable(Of DateTime))
      ' DateTime equality compares ticks and ignores Kind, so a value for the same tick count with
      ' a different Kind is treated as equal, and the stored value and its Kind stay unchanged.
      If (value IsNot Nothing) And (m_Creat_DT Is Nothing) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (m_Creat_DT IsNot Nothing) And (value Is Nothing) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Creat_DT IsNot Nothing) AndAlso (Not (value.Equals(m_Creat_DT))) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  Public Property Creat_BY() As System.String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As System.String)
      ' Same rule as Name_TX: Nothing and "" count as the same value, and a non-empty string
      ' replaces a non-empty one only when the two differ ordinally.
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Creat_BY)) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not (String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(value)) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_Creat_BY))) AndAlso _
              (value.Equals(m_Creat_BY) = False)) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  Public Property Mod_DT() As System.Nullable(Of DateTime)
    Get
      If m_Mod_DT Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
      End If
    End Get
    Set(ByVal value As System.Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Mod_DT Is Nothing) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (m_Mod_DT IsNot Nothing) And (value Is Nothing) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Mod_DT IsNot Nothing) AndAlso (Not (value.Equals(m_Mod_DT))) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  Public Property Mod_BY() As System.String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal value As System.String)
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Mod_BY)) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not (String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(value)) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_Mod_BY))) AndAlso _
              (value.Equals(m_Mod_BY) = False)) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  Public Property Activ_YN() As System.String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal value As System.String)
      ' The comparison neither trims nor ignores case, so "Y" and "Y " differ and the second
      ' replaces the first with a notification.
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Activ_YN)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not (String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(value)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_Activ_YN))) AndAlso _
              (value.Equals(m_Activ_YN) = False)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  Public Property Category_Activ_YN() As System.String
    Get
      Return m_Category_Activ_YN
    End Get
    Set(ByVal value As System.String)
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Category_Activ_YN)) Then
        m_Category_Activ_YN = value
        NotifyPropertyChanged("Category_Activ_YN")
      ElseIf (Not (String.IsNullOrEmpty(m_Category_Activ_YN)) And String.IsNullOrEmpty(value)) Then
        m_Category_Activ_YN = value
        NotifyPropertyChanged("Category_Activ_YN")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_Category_Activ_YN))) AndAlso _
              (value.Equals(m_Category_Activ_YN) = False)) Then
        m_Category_Activ_YN = value
        NotifyPropertyChanged("Category_Activ_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same three-branch rule as Options_Value_ID; PkId reads only Options_Value_ID, not this value.
  ''' </summary>
  Public Property Store_ID() As System.Nullable(Of Decimal)
    Get
      If m_Store_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
      End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      If (value IsNot Nothing) And (m_Store_ID Is Nothing) Then
        m_Store_ID = value
        NotifyPropertyChanged("Store_ID")
      ElseIf (m_Store_ID IsNot Nothing) And (value Is Nothing) Then
        m_Store_ID = value
        NotifyPropertyChanged("Store_ID")
      ElseIf (value IsNot Nothing) AndAlso (m_Store_ID IsNot Nothing) AndAlso (Not (value.Equals(m_Store_ID))) Then
        m_Store_ID = value
        NotifyPropertyChanged("Store_ID")
      End If
    End Set
  End Property

  Public Property Options_Category_ID() As System.Nullable(Of Decimal)
    Get
      If m_Options_Category_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of Decimal)(m_Options_Category_ID.Value)
      End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      If (value IsNot Nothing) And (m_Options_Category_ID Is Nothing) Then
        m_Options_Category_ID = value
        NotifyPropertyChanged("Options_Category_ID")
      ElseIf (m_Options_Category_ID IsNot Nothing) And (value Is Nothing) Then
        m_Options_Category_ID = value
        NotifyPropertyChanged("Options_Category_ID")
      ElseIf (value IsNot Nothing) AndAlso (m_Options_Category_ID IsNot Nothing) AndAlso (Not (value.Equals(m_Options_Category_ID))) Then
        m_Options_Category_ID = value
        NotifyPropertyChanged("Options_Category_ID")
      End If
    End Set
  End Property

  Public Property Options_Category_Name_TX() As System.String
    Get
      Return m_Options_Category_Name_TX
    End Get
    Set(ByVal value As System.String)
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Options_Category_Name_TX)) Then
        m_Options_Category_Name_TX = value
        NotifyPropertyChanged("Options_Category_Name_TX")
      ElseIf (Not (String.IsNullOrEmpty(m_Options_Category_Name_TX)) And String.IsNullOrEmpty(value)) Then
        m_Options_Category_Name_TX = value
        NotifyPropertyChanged("Options_Category_Name_TX")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_Options_Category_Name_TX))) AndAlso _
              (value.Equals(m_Options_Category_Name_TX) = False)) Then
        m_Options_Category_Name_TX = value
        NotifyPropertyChanged("Options_Category_Name_TX")
      End If
    End Set
  End Property

  Public Property LookupValue() As System.String
    Get
      Return m_LookupValue
    End Get
    Set(ByVal value As System.String)
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_LookupValue)) Then
        m_LookupValue = value
        NotifyPropertyChanged("LookupValue")
      ElseIf (Not (String.IsNullOrEmpty(m_LookupValue)) And String.IsNullOrEmpty(value)) Then
        m_LookupValue = value
        NotifyPropertyChanged("LookupValue")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_LookupValue))) AndAlso _
              (value.Equals(m_LookupValue) = False)) Then
        m_LookupValue = value
        NotifyPropertyChanged("LookupValue")
      End If
    End Set
  End Property

  Public Property Show_On_POS_YN() As System.String
    Get
      Return m_Show_On_POS_YN
    End Get
    Set(ByVal value As System.String)
      If (Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Show_On_POS_YN)) Then
        m_Show_On_POS_YN = value
        NotifyPropertyChanged("Show_On_POS_YN")
      ElseIf (Not (String.IsNullOrEmpty(m_Show_On_POS_YN)) And String.IsNullOrEmpty(value)) Then
        m_Show_On_POS_YN = value
        NotifyPropertyChanged("Show_On_POS_YN")
      ElseIf ((Not (String.IsNullOrEmpty(value))) AndAlso _
              (Not (String.IsNullOrEmpty(m_Show_On_POS_YN))) AndAlso _
              (value.Equals(m_Show_On_POS_YN) = False)) Then
        m_Show_On_POS_YN = value
        NotifyPropertyChanged("Show_On_POS_YN")
      End If
    End Set
  End Property

#End Region
#Region " Original Value Properties "
  ''' <summary>
  ''' Filled by BeginEdit and read only by CancelEdit, which uses them only while m_Editing is True.
  ''' </summary>
  Private m_OldOptions_Value_ID As System.Nullable(Of Decimal)
  Private m_OldName_TX As System.String
  Private m_OldCreat_DT As System.Nullable(Of DateTime)
  Private m_OldCreat_BY As System.String
  Private m_OldMod_DT As System.Nullable(Of DateTime)
  Private m_OldMod_BY As System.String
  Private m_OldActiv_YN As System.String
  Private m_OldCategory_Activ_YN As System.String
  Private m_OldStore_ID As System.Nullable(Of Decimal)
  Private m_OldOptions_Category_ID As System.Nullable(Of Decimal)
  Private m_OldOptions_Category_Name_TX As System.String
  Private m_OldLookupValue As System.String
  Private m_OldShow_On_POS_YN As System.String


  ''' <summary>
  ''' Filled only by AcceptChanges and exposed read-only through the Original* properties. They stay
  ''' Nothing until the first AcceptChanges, for example right after the field-by-field constructor.
  ''' </summary>
  Private m_OrgOptions_Value_ID As System.Nullable(Of Decimal)
  Private m_OrgName_TX As System.String
  Private m_OrgCreat_DT As System.Nullable(Of DateTime)
  Private m_OrgCreat_BY As System.String
  Private m_OrgMod_DT As System.Nullable(Of DateTime)
  Private m_OrgMod_BY As System.String
  Private m_OrgActiv_YN As System.String
  Private m_OrgCategory_Activ_YN As System.String
  Private m_OrgStore_ID As System.Nullable(Of Decimal)
  Private m_OrgOptions_Category_ID As System.Nullable(Of Decimal)
  Private m_OrgOptions_Category_Name_TX As System.String
  Private m_OrgLookupValue As System.String
  Private m_OrgShow_On_POS_YN As System.String


  ''' <summary>
  ''' Gets the original Options_Value_ID value
  ''' </summary>
  Public ReadOnly Property OriginalOptions_Value_ID() As System.Nullable(Of Decimal)
    Get
      ' Reflects the value at the last AcceptChanges, not at BeginEdit; compare it with
      ' Options_Value_ID to see whether the id changed since that baseline.
      Return m_OrgOptions_Value_ID
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Name_TX value
  ''' </summary>
  Public ReadOnly Property OriginalName_TX() As System.String
    Get
      Return m_OrgName_TX
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Creat_DT value
  ''' </summary>
  Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Creat_BY value
  ''' </summary>
  Public ReadOnly Property OriginalCreat_BY() As System.String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Mod_DT value
  ''' </summary>
  Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
    Get
      Return m_OrgMod_DT
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Mod_BY value
  ''' </summary>
  Public ReadOnly Property OriginalMod_BY() As System.String
    Get
      Return m_OrgMod_BY
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Activ_YN value
  ''' </summary>
  Public ReadOnly Property OriginalActiv_YN() As System.String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Category_Activ_YN value
  ''' </summary>
  Public ReadOnly Property OriginalCategory_Activ_YN() As System.String
    Get
      Return m_OrgCategory_Activ_YN
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Store_ID value
  ''' </summary>
  Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgStore_ID
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Options_Category_ID value
  ''' </summary>
  Public ReadOnly Property OriginalOptions_Category_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgOptions_Category_ID
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Options_Category_Name_TX value
  ''' </summary>
  Public ReadOnly Property OriginalOptions_Category_Name_TX() As System.String
    Get
      Return m_OrgOptions_Category_Name_TX
    End Get
  End Property
  ''' <summary>
  ''' Gets the original LookupValue value
  ''' </summary>
  Public ReadOnly Property OriginalLookupValue() As System.String
    Get
      Return m_OrgLookupValue
    End Get
  End Property
  ''' <summary>
  ''' Gets the original Show_On_POS_YN value
  ''' </summary>
  Public ReadOnly Property OriginalShow_On_POS_YN() As System.String
    Get
      Return m_OrgShow_On_POS_YN
    End Get
  End Property

#End Region
#End Region

#Region " DTO Methods "
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' Boxes the Nullable: when no id is held this gives Nothing, otherwise a boxed Decimal.
      Return Options_Value_ID
    End Get
  End Property

  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_OptionValue)
    ' Loads and accepts in one step, so afterwards every Original* property equals its current
    ' property.
    LoadDataFromDto(dto, True)
  End Sub
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_OptionValue, ByVal Accept As Boolean)
    ' dto must not be Nothing, because dto.DtoGUID is read right after StartDataLoad. Each field
    ' goes through its setter, so a field whose DTO value equals the current one is left alone,
    ' and a DTO "" does not replace a stored Nothing (or the reverse).
    MyBase.StartDataLoad()
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    ' IsDeleted is not among the thirteen fields kept in the Old and Org sets, so CancelEdit does
    ' not restore it.
    Me.IsDeleted = dto.IsDeleted
    Me.Options_Value_ID = dto.Options_Value_ID
    Me.Name_TX = dto.Name_TX
    Me.Creat_DT = dto.Creat_DT
    Me.Creat_BY = dto.Creat_BY
    Me.Mod_DT = dto.Mod_DT
    Me.Mod_BY = dto.Mod_BY
    Me.Activ_YN = dto.Activ_YN
    Me.Category_Activ_YN = dto.Category_Activ_YN
    Me.Store_ID = dto.Store_ID
    Me.Options_Category_ID = dto.Options_Category_ID
    Me.Options_Category_Name_TX = dto.Options_Category_Name_TX
    Me.LookupValue = dto.LookupValue
    Me.Show_On_POS_YN = dto.Show_On_POS_YN
    MyBase.EndDataLoad()
    ' With Accept False, the Org baseline keeps the values from the previous AcceptChanges, so the
    ' Original* properties can differ from the values just loaded.
    If Accept Then
      Me.AcceptChanges()
    End If
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As PosCommon.dtoV_OptionValue
    ' A fresh DTO is built on every call and stored in m_Dto, replacing any DTO kept by
    ' LoadDataFromDto.
    m_Dto = New PosCommon.dtoV_OptionValue
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' IsInserted wins over HasChanges: an inserted object that was also edited sends IsInserted
    ' True and leaves the DTO's HasChanges at its default. IsDeleted is copied regardless of these
    ' flags.
    If (Me.IsInserted) Then
      m_Dto.IsInserted = True
    ElseIf (Me.HasChanges) Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Options_Value_ID = Me.Options_Value_ID
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Activ_YN = Me.Activ_YN
    m_Dto.Category_Activ_YN = Me.Category_Activ_YN
    m_Dto.Store_ID = Me.Store_ID
    m_Dto.Options_Category_ID = Me.Options_Category_ID
    m_Dto.Options_Category_Name_TX = Me.Options_Category_Name_TX
    m_Dto.LookupValue = Me.LookupValue
    m_Dto.Show_On_POS_YN = Me.Show_On_POS_YN
    GetChildDtos()
    Return m_Dto
  End Function
  Public Function GetClone() As V_OptionValue
    ' The object initializer runs New(), and so LoadNew, then each property setter in the listed
    ' order. IsDeleted, ParentList, the filter members and the Org baseline are not copied, and
    ' AcceptChanges is not called, so the clone's Original* values do not come from the source.
    Return New V_OptionValue With {
        .DtoGUID = Guid.NewGuid,
        .Options_Value_ID = Options_Value_ID,
        .Name_TX = Name_TX,
        .Creat_DT = Creat_DT,
        .Creat_BY = Creat_BY,
        .Mod_DT = Mod_DT,
        .Mod_BY = Mod_BY,
        .Activ_YN = Activ_YN,
        .Category_Activ_YN = Category_Activ_YN,
        .Store_ID = Store_ID,
        .Options_Category_ID = Options_Category_ID,
        .Options_Category_Name_TX = Options_Category_Name_TX,
        .LookupValue = LookupValue,
        .Show_On_POS_YN = Show_On_POS_YN
    }
  End Function
#End Region
End Class
