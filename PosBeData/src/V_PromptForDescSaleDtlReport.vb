''' <summary>
''' Holds one record of fifteen data fields (item, SKU, description, extended price, department,
''' category, store, name, quantity, sale date, sale number and an exclusion flag) as a bindable
''' object that keeps three copies of every field. The current fields change through property
''' setters that call NotifyPropertyChanged only when the value really changes. BeginEdit snapshots
''' them into the old fields, which CancelEdit copies back, and AcceptChanges snapshots them into
''' the original fields that the read-only Original properties expose. LoadDataFromDto fills the
''' current fields from a PosCommon DTO and by default accepts them. GetDto builds a fresh DTO from
''' the current values, and GetClone copies them into a new object with a new GUID.
''' </summary>
Public Class V_PromptForDescSaleDtlReport
  Inherits GalriVik.BaseBizDataObject

#Region " Local Variables "
#Region " Dto "
''' <summary>
''' Identifier copied to and from the DTO; GetClone gives the copy a new one from Guid.NewGuid, so a
''' clone never shares the source's identifier.
''' </summary>
Private m_DtoGUID As Guid
''' <summary>
''' Holds whichever DTO was handled last: the one passed to LoadDataFromDto, or the new one GetDto
''' built, since GetDto replaces it on every call.
''' </summary>
Private m_Dto As PosCommon.dtoV_PromptForDescSaleDtlReport
#End Region ' Dto

#Region " Current "
''' <summary>
''' Current values: the public properties read and write these, and each setter compares against
''' them before deciding whether to notify.
''' </summary>
Private m_Item_ID As Nullable(Of Decimal)
Private m_SKU_TX As String
Private m_defaultDescription As String
Private m_ExtPrice As Nullable(Of Decimal)
Private m_Dept_ID As Nullable(Of Decimal)
Private m_Dept As String
Private m_Category_ID As Nullable(Of Decimal)
Private m_Category As String
Private m_Store_ID As Nullable(Of Decimal)
Private m_StoreName As String
Private m_Name_TX As String
Private m_Qty As Nullable(Of Decimal)
Private m_Sale_DT As Nullable(Of DateTime)
Private m_POS_Sale_NR As Nullable(Of Decimal)
Private m_Exclude_From_Report_YN As String
#End Region ' Current
#Region " Old "
''' <summary>
''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit;
''' AcceptChanges does not touch these.
''' </summary>
Private m_OldItem_ID As Nullable(Of Decimal)
Private m_OldSKU_TX As String
Private m_OlddefaultDescription As String
Private m_OldExtPrice As Nullable(Of Decimal)
Private m_OldDept_ID As Nullable(Of Decimal)
Private m_OldDept As String
Private m_OldCategory_ID As Nullable(Of Decimal)
Private m_OldCategory As String
Private m_OldStore_ID As Nullable(Of Decimal)
Private m_OldStoreName As String
Private m_OldName_TX As String
Private m_OldQty As Nullable(Of Decimal)
Private m_OldSale_DT As Nullable(Of DateTime)
Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
Private m_OldExclude_From_Report_YN As String
#End Region ' Old
#Region " Original "
''' <summary>
''' Snapshot taken by AcceptChanges and returned by the Original properties; neither constructor
''' here sets them.
''' </summary>
Private m_OrgItem_ID As Nullable(Of Decimal)
Private m_OrgSKU_TX As String
Private m_OrgdefaultDescription As String
Private m_OrgExtPrice As Nullable(Of Decimal)
Private m_OrgDept_ID As Nullable(Of Decimal)
Private m_OrgDept As String
Private m_OrgCategory_ID As Nullable(Of Decimal)
Private m_OrgCategory As String
Private m_OrgStore_ID As Nullable(Of Decimal)
Private m_OrgStoreName As String
Private m_OrgName_TX As String
Private m_OrgQty As Nullable(Of Decimal)
Private m_OrgSale_DT As Nullable(Of DateTime)
Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
Private m_OrgExclude_From_Report_YN As String
#End Region ' Original
#End Region ' Local Variables

#Region " Constructors "
  Public Sub New()
    ' Only this constructor calls LoadNew; the field-by-field constructor below does not.
    LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the fields directly rather than through the properties, so no change notifications fire
  ''' and no change check applies. The old and original snapshots are left untouched, so
  ''' OriginalItem_ID and the rest keep their defaults until AcceptChanges runs.
  ''' </summary>
  Public Sub New( _
                  ByVal nItem_ID As Nullable(Of Decimal), _
                  ByVal nSKU_TX As String, _
                  ByVal ndefaultDescription As String, _
                  ByVal nExtPrice As Nullable(Of Decimal), _
                  ByVal nDept_ID As Nullable(Of Decimal), _
                  ByVal nDept As String, _
                  ByVal nCategory_ID As Nullable(Of Decimal), _
                  ByVal nCategory As String, _
                  ByVal nStore_ID As Nullable(Of Decimal), _
                  ByVal nStoreName As String, _
                  ByVal nName_TX As String, _
                  ByVal nQty As Nullable(Of Decimal), _
                  ByVal nSale_DT As Nullable(Of DateTime), _
                  ByVal nPOS_Sale_NR As Nullable(Of Decimal), _
                  ByVal nExclude_From_Report_YN As String _
                )

    ' Set member variables 
    m_Item_ID = nItem_ID
    m_SKU_TX = nSKU_TX
    m_defaultDescription = ndefaultDescription
    m_ExtPrice = nExtPrice
    m_Dept_ID = nDept_ID
    m_Dept = nDept
    m_Category_ID = nCategory_ID
    m_Category = nCategory
    m_Store_ID = nStore_ID
    m_StoreName = nStoreName
    m_Name_TX = nName_TX
    m_Qty = nQty
    m_Sale_DT = nSale_DT
    m_POS_Sale_NR = nPOS_Sale_NR
    m_Exclude_From_Report_YN = nExclude_From_Report_YN

  End Sub

#End Region ' Constructors

#Region " Properties "
#Region " Dto "
Public Property DtoGUID() As Guid
  Get
    Return m_DtoGUID
  End Get
  Set(value As Guid)
    m_DtoGUID = value
  End Set
End Property
#End Region ' Dto
#Region " Parent List "
  ''' <summary>
  ''' Declared Friend, so code in the same assembly can set it directly as well as through
  ''' ParentList; CancelEdit reads it to remove a new item from its list.
  ''' </summary>
  Friend m_ParentList As V_PromptForDescSaleDtlReportCollection

  Public Property ParentList() As V_PromptForDescSaleDtlReportCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As V_PromptForDescSaleDtlReportCollection)
      m_ParentList = value
    End Set
  End Property
#End Region ' Parent List

#Region " Accept "
  ''' <summary>
  ''' Copies each current value into its original field, then runs the base AcceptChanges; because
  ''' of this order, the Original properties already return the new values while the base step runs.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    ' Setting the original properties
    m_OrgItem_ID = m_Item_ID
    m_OrgSKU_TX = m_SKU_TX
    m_OrgdefaultDescription = m_defaultDescription
    m_OrgExtPrice = m_ExtPrice
    m_OrgDept_ID = m_Dept_ID
    m_OrgDept = m_Dept
    m_OrgCategory_ID = m_Category_ID
    m_OrgCategory = m_Category
    m_OrgStore_ID = m_Store_ID
    m_OrgStoreName = m_StoreName
    m_OrgName_TX = m_Name_TX
    m_OrgQty = m_Qty
    m_OrgSale_DT = m_Sale_DT
    m_OrgPOS_Sale_NR = m_POS_Sale_NR
    m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN

    MyBase.AcceptChanges()
  End Sub
#End Region ' Accept

#Region " Edit "
  Public Overrides Sub BeginEdit()
    ' The snapshot is taken only when no edit session is open, so BeginEdit called twice before
    ' CancelEdit still rolls back to the values from the first call, not the second.
    If Not (m_Editing) Then
      ' set old properties value 
      m_OldItem_ID = m_Item_ID
      m_OldSKU_TX = m_SKU_TX
      m_OlddefaultDescription = m_defaultDescription
      m_OldExtPrice = m_ExtPrice
      m_OldDept_ID = m_Dept_ID
      m_OldDept = m_Dept
      m_OldCategory_ID = m_Category_ID
      m_OldCategory = m_Category
      m_OldStore_ID = m_Store_ID
      m_OldStoreName = m_StoreName
      m_OldName_TX = m_Name_TX
      m_OldQty = m_Qty
      m_OldSale_DT = m_Sale_DT
      m_OldPOS_Sale_NR = m_POS_Sale_NR
      m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
    End If

    ' set Editing flag 
    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    ' Restores by writing the fields directly, so listeners get no property-changed notification
    ' for rolled-back values; if BeginEdit was never called, no values are restored.
    If m_Editing Then
      ' reset original properties value 
      m_Item_ID = m_OldItem_ID
      m_SKU_TX = m_OldSKU_TX
      m_defaultDescription = m_OlddefaultDescription
      m_ExtPrice = m_OldExtPrice
      m_Dept_ID = m_OldDept_ID
      m_Dept = m_OldDept
      m_Category_ID = m_OldCategory_ID
      m_Category = m_OldCategory
      m_Store_ID = m_OldStore_ID
      m_StoreName = m_OldStoreName
      m_Name_TX = m_OldName_TX
      m_Qty = m_OldQty
      m_Sale_DT = m_OldSale_DT
      m_POS_Sale_NR = m_OldPOS_Sale_NR
      m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN

    End If
    ' Remove this object from Parent list if object is new
    If m_NewObject And (m_ParentList IsNot Nothing) Then
      m_ParentList.Remove(Me)
    End If

    ' Closing the session here lets the next BeginEdit take a fresh snapshot.
    m_Editing = False
  End Sub
#End Region ' Edit

#Region " Current Properties "
  ''' <summary>
  ''' Both getter branches return the field unchanged. The setter stores and notifies in just three
  ''' cases: Nothing to a value, a value to Nothing, or one value to a different value. For example,
  ''' 5 to 5 or Nothing to Nothing leaves the field alone and raises nothing. Every Nullable
  ''' property in this class follows this pattern.
  ''' </summary>
  Public Property Item_ID() As Nullable(Of Decimal)
    Get
    If m_Item_ID Is Nothing Then
      Return Nothing
    Else
      Return m_Item_ID
    End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (m_Item_ID Is Nothing) Then
      m_Item_ID = Value
      NotifyPropertyChanged("Item_ID")
    ElseIf Me.m_Item_ID.HasValue And (Value Is Nothing) Then
      m_Item_ID = Value
      NotifyPropertyChanged("Item_ID")
    ElseIf Value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso (Not Value.Equals(Me.m_Item_ID)) Then
      m_Item_ID = Value
      NotifyPropertyChanged("Item_ID")
    End If
    End Set
  End Property

  ''' <summary>
  ''' String properties treat Nothing and the empty string alike. Setting "" on a field holding
  ''' Nothing, or Nothing on a field holding "", matches no branch, so the field keeps its old form.
  ''' Setting "" over "ABC" stores "" and notifies. String.Equals is ordinal and case-sensitive, so
  ''' "abc" over "ABC" counts as a change. Every string property here follows this pattern.
  ''' </summary>
  Public Property SKU_TX() As String
    Get
    Return m_SKU_TX
    End Get
    Set (ByVal Value As String)
    If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(Me.m_SKU_TX)) Then
      m_SKU_TX = Value
      NotifyPropertyChanged("SKU_TX")
    ElseIf (Not String.IsNullOrEmpty(Me.m_SKU_TX)) And (String.IsNullOrEmpty(Value)) Then
      m_SKU_TX = Value
      NotifyPropertyChanged("SKU_TX")
    ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(Me.m_SKU_TX)) AndAlso Not (Value.Equals(Me.m_SKU_TX)) Then
      m_SKU_TX = Value
      NotifyPropertyChanged("SKU_TX")
    End If
    End Set
  End Property

  Public Property defaultDescription() As String
    Get
    Return m_defaultDescription
    End Get
    Set (ByVal Value As String)
    If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(Me.m_defaultDescription)) Then
      m_defaultDescription = Value
      NotifyPropertyChanged("defaultDescription")
    ElseIf (Not String.IsNullOrEmpty(Me.m_defaultDescription)) And (String.IsNullOrEmpty(Value)) Then
      m_defaultDescription = Value
      NotifyPropertyChanged("defaultDescription")
    ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(Me.m_defaultDescription)) AndAlso Not (Value.Equals(Me.m_defaultDescription)) Then
      m_defaultDescription = Value
      NotifyPropertyChanged("defaultDescription")
    End If
    End Set
  End Property

  ''' <summary>
  ''' Any decimal is accepted, negative or zero included; the setter only checks for change, never
  ''' for range.
  ''' </summary>
  Public Property ExtPrice() As Nullable(Of Decimal)
    Get
    If m_ExtPrice Is Nothing Then
      Return Nothing
    Else
      Return m_ExtPrice
    End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (m_ExtPrice Is Nothing) Then
      m_ExtPrice = Value
      NotifyPropertyChanged("ExtPrice")
    ElseIf Me.m_ExtPrice.HasValue And (Value Is Nothing) Then
      m_ExtPrice = Value
      NotifyPropertyChanged("ExtPrice")
    ElseIf Value.HasValue AndAlso Me.m_ExtPrice.HasValue AndAlso (Not Value.Equals(Me.m_ExtPrice)) Then
      m_ExtPrice = Value
      NotifyPropertyChanged("ExtPrice")
    End If
    End Set
  End Property

  Public Property Dept_ID() As Nullable(Of Decimal)
    Get
    If m_Dept_ID Is Nothing Then
      Return Nothing
    Else
      Return m_Dept_ID
    End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (m_Dept_ID Is Nothing) Then
      m_Dept_ID = Value
      NotifyPropertyChanged("Dept_ID")
    ElseIf Me.m_Dept_ID.HasValue And (Value Is Nothing) Then
      m_Dept_ID = Value
      NotifyPropertyChanged("Dept_ID")
    ElseIf Value.HasValue AndAlso Me.m_Dept_ID.HasValue AndAlso (Not Value.Equals(Me.m_Dept_ID)) Then
      m_Dept_ID = Value
      NotifyPropertyChanged("Dept_ID")
    End If
    End Set
  End Property

  Public Property Dept() As String
    Get
    Return m_Dept
    End Get
    Set (ByVal Value As String)
    If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(Me.m_Dept)) Then
      m_Dept = Value
      NotifyPropertyChanged("Dept")
    ElseIf (Not String.IsNullOrEmpty(Me.m_Dept)) And (String.IsNullOrEmpty(Value)) Then
      m_Dept = Value
      NotifyPropertyChanged("Dept")
    ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Dept)) AndAlso Not (Value.Equals(Me.m_Dept)) Then
      m_Dept = Value
      NotifyPropertyChanged("Dept")
    End If
    End Set
  End Property

  Public Property Category_ID() As Nullable(Of Decimal)
    Get
    If m_Category_ID Is Nothing Then
      Return Nothing
    Else
      Return m_Category_ID
    End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (m_Category_ID Is Nothing) Then
      m_Category_ID = Value
      NotifyPropertyChanged("Category_ID")
    ElseIf Me.m_Category_ID.HasValue And (Value Is Nothing) Then
      m_Category_ID = Value
      NotifyPropertyChanged("Category_ID")
    ElseIf Value.HasValue AndAlso Me.m_Category_ID.HasValue AndAlso (Not Value.Equals(Me.m_Category_ID)) Then
      m_Category_ID = Value
      NotifyPropertyChanged("Category_ID")
    End If
    End Set
  End Property

  Public Property Category() As String
    Get
    Return m_Category
    End Get
    Set (ByVal Value As String)
    If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(Me.m_Category)) Then
      m_Category = Value
      NotifyPropertyChanged("Category")
    ElseIf (Not String.IsNullOrEmpty(Me.m_Category)) And (String.IsNullOrEmpty(Value)) Then
      m_Category = Value
      NotifyPropertyChanged("Category")
    ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Category)) AndAlso Not (Value.Equals(Me.m_Category)) Then
      m_Category = Value
      NotifyPropertyChanged("Category")
    End If
    End Set
  End Property

  Public Property Store_ID() As Nullable(Of Decimal)
    Get
    If m_Store_ID Is Nothing Then
      Return Nothing
    Else
      Return m_Store_ID
    End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (m_Store_ID Is Nothing) Then
      m_Store_ID = Value
      NotifyPropertyChanged("Store_ID")
    ElseIf Me.m_Store_ID.HasValue And (Value Is Nothing) Then
      m_Store_ID = Value
      NotifyPropertyChanged("Store_ID")
    ElseIf Value.HasValue AndAlso Me.m_Store_ID.HasValue AndAlso (Not Value.Equals(Me.m_Store_ID)) Then
      m_Store_ID = Value
      NotifyPropertyChanged("Store_ID")
    End If
    End Set
  End Property

  Public Property StoreName() As String
    Get
    Return m_StoreName
    End Get
    Set (ByVal Value As String)
    If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(Me.m_StoreName)) Then
      m_StoreName = Value
      NotifyPropertyChanged("StoreName")
    ElseIf (Not String.IsNullOrEmpty(Me.m_StoreName)) And (String.IsNullOrEmpty(Value)) Then
      m_StoreName = Value
      NotifyPropertyChanged("StoreName")
    ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(Me.m_StoreName)) AndAlso Not (Value.Equals(Me.m_StoreName)) Then
      m_StoreName = Value
      NotifyPropertyChanged("StoreName")
    End If
    End Set
  End Property

  Public Property Name_TX() As String
    Get
    Return m_Name_TX
    End Get
    Set (ByVal Value As String)
    If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(Me.m_Name_TX)) Then
      m_Name_TX = Value
      NotifyPropertyChanged("Name_TX")
    ElseIf (Not String.IsNullOrEmpty(Me.m_Name_TX)) And (String.IsNullOrEmpty(Value)) Then
      m_Name_TX = Value
      NotifyPropertyChanged("Name_TX")
    ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Name_TX)) AndAlso Not (Value.Equals(Me.m_Name_TX)) Then
      m_Name_TX = Value
      NotifyPropertyChanged("Name_TX")
    End If
    End Set
  End Property

  Public Property Qty() As Nullable(Of Decimal)
    Get
    If m_Qty Is Nothing Then
      Return Nothing
    Else
      Return m_Qty
    End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (m_Qty Is Nothing) Then
      m_Qty = Value
      NotifyPropertyChanged("Qty")
    ElseIf Me.m_Qty.HasValue And (Value Is Nothing) Then
      m_Qty = Value
      NotifyPropertyChanged("Qty")
    ElseIf Value.HasValue AndAlso Me.m_Qty.HasValue AndAlso (Not Value.Equals(Me.m_Qty)) Then
      m_Qty = Value
      NotifyPropertyChanged("Qty")
    End If
    End Set
  End Property

  ''' <summary>
  ''' DateTime equality compares ticks only, so a value that differs just in DateTimeKind counts as
  ''' unchanged and the stored Kind stays as it was.
  ''' </summary>
  Public Property Sale_DT() As Nullable(Of DateTime)
    Get
    If m_Sale_DT Is Nothing Then
      Return Nothing
    Else
      Return m_Sale_DT
    End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
    If Value.HasValue And (m_Sale_DT Is Nothing) Then
      m_Sale_DT = Value
      NotifyPropertyChanged("Sale_DT")
    ElseIf Me.m_Sale_DT.HasValue And (Value Is Nothing) Then
      m_Sale_DT = Value
      NotifyPropertyChanged("Sale_DT")
    ElseIf Value.HasValue AndAlso Me.m_Sale_DT.HasValue AndAlso (Not Value.Equals(Me.m_Sale_DT)) Then
      m_Sale_DT = Value
      NotifyPropertyChanged("Sale_DT")
    End If
    End Set
  End Property

  Public Property POS_Sale_NR() As Nullable(Of Decimal)
    Get
    If m_POS_Sale_NR Is Nothing Then
      Return Nothing
    Else
      Return m_POS_Sale_NR
    End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (m_POS_Sale_NR Is Nothing) Then
      m_POS_Sale_NR = Value
      NotifyPropertyChanged("POS_Sale_NR")
    ElseIf Me.m_POS_Sale_NR.HasValue And (Value Is Nothing) Then
      m_POS_Sale_NR = Value
      NotifyPropertyChanged("POS_Sale_NR")
    ElseIf Value.HasValue AndAlso Me.m_POS_Sale_NR.HasValue AndAlso (Not Value.Equals(Me.m_POS_Sale_NR)) Then
      m_POS_Sale_NR = Value
      NotifyPropertyChanged("POS_Sale_NR")
    End If
    End Set
  End Property

  ''' <summary>
  ''' The content is not checked: any non-empty string is stored, not just a particular flag value.
  ''' </summary>
  Public Property Exclude_From_Report_YN() As String
    Get
    Return m_Exclude_From_Report_YN
    End Get
    Set (ByVal Value As String)
    If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(Me.m_Exclude_From_Report_YN)) Then
      m_Exclude_From_Report_YN = Value
      NotifyPropertyChanged("Exclude_From_Report_YN")
    ElseIf (Not String.IsNullOrEmpty(Me.m_Exclude_From_Report_YN)) And (String.IsNullOrEmpty(Value)) Then
      m_Exclude_From_Report_YN = Value
      NotifyPropertyChanged("Exclude_From_Report_YN")
    ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Exclude_From_Report_YN)) AndAlso Not (Value.Equals(Me.m_Exclude_From_Report_YN)) Then
      m_Exclude_From_Report_YN = Value
      NotifyPropertyChanged("Exclude_From_Report_YN")
    End If
    End Set
  End Property

#End Region ' Current Properties 

#Region " Original Properties "
  ''' <summary>
  ''' Each Original property returns the AcceptChanges snapshot, never the current value; comparing
  ''' OriginalQty with Qty, for example, shows whether Qty moved since the last accept.
  ''' </summary>
  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
  Return m_OrgItem_ID
    End Get
  End Property

  Public ReadOnly Property OriginalSKU_TX() As String
    Get
  Return m_OrgSKU_TX
    End Get
  End Property

  Public ReadOnly Property OriginaldefaultDescription() As String
    Get
  Return m_OrgdefaultDescription
    End Get
  End Property

  Public ReadOnly Property OriginalExtPrice() As Nullable(Of Decimal)
    Get
  Return m_OrgExtPrice
    End Get
  End Property

  Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
    Get
  Return m_OrgDept_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDept() As String
    Get
  Return m_OrgDept
    End Get
  End Property

  Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
    Get
  Return m_OrgCategory_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCategory() As String
    Get
  Return m_OrgCategory
    End Get
  End Property

  Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
    Get
  Return m_OrgStore_ID
    End Get
  End Property

  Public ReadOnly Property OriginalStoreName() As String
    Get
  Return m_OrgStoreName
    End Get
  End Property

  Public ReadOnly Property OriginalName_TX() As String
    Get
  Return m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalQty() As Nullable(Of Decimal)
    Get
  Return m_OrgQty
    End Get
  End Property

  Public ReadOnly Property OriginalSale_DT() As Nullable(Of DateTime)
    Get
  Return m_OrgSale_DT
    End Get
  End Property

  Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
    Get
  Return m_OrgPOS_Sale_NR
    End Get
  End Property

  Public ReadOnly Property OriginalExclude_From_Report_YN() As String
    Get
  Return m_OrgExclude_From_Report_YN
    End Get
  End Property

#End Region ' Original Properties

#Region " PK Property Definitions "
  ''' <summary>
  ''' Returns Nothing for every instance, so there is no single-value key to read; the key is marked
  ''' as composite.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    ' Composite PK
    Get
      Return Nothing
    End Get
  End Property
#End Region ' PK Property Definition
#End Region ' Properties

#Region " Methods "

  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PromptForDescSaleDtlReport)
    ' Shorthand for loading with Accept set to True, so the loaded values also become the
    ' originals.
    LoadDataFromDto(dto, True)
  End Sub

  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_PromptForDescSaleDtlReport, ByVal Accept As Boolean)
    ' The values below go through the property setters between StartDataLoad and EndDataLoad, so
    ' each still passes the change check; a field already equal to the DTO's value is not written
    ' again.
    Me.StartDataLoad()

    ' Save copy of dto
    m_Dto = dto

    ' A Nothing dto raises NullReferenceException here, after StartDataLoad has run and m_Dto has
    ' been set to Nothing.
    DtoGUID = dto.DtoGUID
    ' The deleted state comes from the DTO, along with the data fields.
    IsDeleted = dto.IsDeleted
    Item_ID = dto.Item_ID
    SKU_TX = dto.SKU_TX
    defaultDescription = dto.defaultDescription
    ExtPrice = dto.ExtPrice
    Dept_ID = dto.Dept_ID
    Dept = dto.Dept
    Category_ID = dto.Category_ID
    Category = dto.Category
    Store_ID = dto.Store_ID
    StoreName = dto.StoreName
    Name_TX = dto.Name_TX
    Qty = dto.Qty
    Sale_DT = dto.Sale_DT
    POS_Sale_NR = dto.POS_Sale_NR
    Exclude_From_Report_YN = dto.Exclude_From_Report_YN
    Me.EndDataLoad()
    ' AcceptChanges runs only after EndDataLoad, so the snapshot takes the loaded values. With
    ' Accept False, the originals keep whatever they held before, so the Original properties still
    ' report the values from before the load.
    If Accept Then AcceptChanges()

    ' Load Data in any Child objects
    LoadDataInChildDtos()

  End Sub

  ''' <summary>
  ''' Each call builds a new DTO from the current properties, not the original ones, and stores it
  ''' in m_Dto before GetChildDtos runs.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoV_PromptForDescSaleDtlReport
    ' Create DTO
    m_Dto = New PosCommon.dtoV_PromptForDescSaleDtlReport

    ' Set Dto properties 
    m_Dto.DtoGUID = Me.DtoGUID()
    m_Dto.IsDeleted = Me.IsDeleted()
    ' IsInserted takes priority: an inserted object that also has changes sends IsInserted True,
    ' and its HasChanges is not set here.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If

    m_Dto.Item_ID = Item_ID
    m_Dto.SKU_TX = SKU_TX
    m_Dto.defaultDescription = defaultDescription
    m_Dto.ExtPrice = ExtPrice
    m_Dto.Dept_ID = Dept_ID
    m_Dto.Dept = Dept
    m_Dto.Category_ID = Category_ID
    m_Dto.Category = Category
    m_Dto.Store_ID = Store_ID
    m_Dto.StoreName = StoreName
    m_Dto.Name_TX = Name_TX
    m_Dto.Qty = Qty
    m_Dto.Sale_DT = Sale_DT
    m_Dto.POS_Sale_NR = POS_Sale_NR
    m_Dto.Exclude_From_Report_YN = Exclude_From_Report_YN

    ' Runs only after every field of m_Dto has been filled, and the same m_Dto is returned
    ' afterwards.
    GetChildDtos()

    Return m_Dto
  End Function

  ''' <summary>
  ''' Builds the copy through the parameterless constructor and the property setters, so each copied
  ''' value passes the change check. Under the string rule above, an empty string on the source is
  ''' not written to a clone field that still holds Nothing. IsDeleted, ParentList, the old and
  ''' original snapshots and m_Dto are not copied.
  ''' </summary>
  Public Function GetClone() As V_PromptForDescSaleDtlReport
    Dim clone As V_PromptForDescSaleDtlReport = New V_PromptForDescSaleDtlReport
    ' A new GUID keeps the clone's DTO distinct from the source's.
    clone.DtoGUID = Guid.NewGuid
    clone.Item_ID = Item_ID
    clone.SKU_TX = SKU_TX
    clone.defaultDescription = defaultDescription
    clone.ExtPrice = ExtPrice
    clone.Dept_ID = Dept_ID
    clone.Dept = Dept
    clone.Category_ID = Category_ID
    clone.Category = Category
    clone.Store_ID = Store_ID
    clone.StoreName = StoreName
    clone.Name_TX = Name_TX
    clone.Qty = Qty
    clone.Sale_DT = Sale_DT
    clone.POS_Sale_NR = POS_Sale_NR
    clone.Exclude_From_Report_YN = Exclude_From_Report_YN

    Return clone
  End Function

#End Region ' Methods
End Class
