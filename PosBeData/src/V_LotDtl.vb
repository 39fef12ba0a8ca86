Imports GalriVik

''' <summary>
''' A detail line that keeps three sets of values: the current fields, an Old set taken by BeginEdit
''' for CancelEdit, and an Org set taken by AcceptChanges and exposed through the Original
''' properties.
''' </summary>
Public Class V_LotDtl
  Inherits GalriVik.BaseBizDataObject

  ''' <summary>
  ''' LoadDataFromDto copies this in from the dto, and GetDto writes it out to every dto it builds,
  ''' so successive dtos from one object share it. GetClone gives its copy a new Guid instead. This
  ''' field is in neither snapshot, so neither CancelEdit nor AcceptChanges affects it.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' Holds the dto passed to the last LoadDataFromDto or built by the last GetDto, whichever ran
  ''' later. GetDto replaces it with a new instance on every call rather than updating the one that
  ''' was loaded.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_LotDtl
  ''' <summary>
  ''' Nullable, so an unset id stays distinct from zero.
  ''' </summary>
  Private m_Lot_Dtl_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' The 27 current fields, from Lot_Dtl_ID to UserName, each have an Old twin and an Org twin with
  ''' the same suffix. The full constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto,
  ''' GetDto and GetClone each copy all of them by name. A field added here must go into every one
  ''' of those lists, or it silently drops out of that path.
  ''' </summary>
  Private m_Lot_ID As System.Nullable(Of Decimal)
  Private m_Item_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' String fields have no Nullable wrapper. Their setters treat Nothing and "" as one value, so
  ''' which of the two a field holds depends on how it was last written.
  ''' </summary>
  Private m_Scan_TX As String
  Private m_Amount_NR As System.Nullable(Of Decimal)
  Private m_Qty_NR As System.Nullable(Of Decimal)
  Private m_ExtPrice As System.Nullable(Of Decimal)
  Private m_Creat_BY As String
  Private m_Creat_DT As System.Nullable(Of Date)
  Private m_Mod_BY As String
  ''' <summary>
  ''' LoadDefaults writes this through the Mod_DT setter with the local clock.
  ''' </summary>
  Private m_Mod_DT As System.Nullable(Of Date)
  ''' <summary>
  ''' LoadDefaults writes "Y" here through the Activ_YN setter.
  ''' </summary>
  Private m_Activ_YN As String
  Private m_Name_TX As String
  Private m_Desc_TX As String
  Private m_Style_TX As String
  Private m_Size_TX As String
  Private m_Category_ID As System.Nullable(Of Decimal)
  Private m_Sub_Category_ID As System.Nullable(Of Decimal)
  Private m_Color_ID As System.Nullable(Of Decimal)
  Private m_Mfg_ID As System.Nullable(Of Decimal)
  Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
  Private m_Ref_Item_CD As String
  Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
  Private m_Unit_Name_TX As String
  Private m_Session_ID_TX As String
  Private m_UserNum As String
  Private m_UserName As String
  ''' <summary>
  ''' Old fields are written only by BeginEdit and read only by CancelEdit.
  ''' </summary>
  Private m_OldLot_Dtl_ID As System.Nullable(Of Decimal)
  Private m_OldLot_ID As System.Nullable(Of Decimal)
  Private m_OldItem_ID As System.Nullable(Of Decimal)
  Private m_OldScan_TX As String
  Private m_OldAmount_NR As System.Nullable(Of Decimal)
  Private m_OldQty_NR As System.Nullable(Of Decimal)
  Private m_OldExtPrice As System.Nullable(Of Decimal)
  Private m_OldCreat_BY As String
  Private m_OldCreat_DT As System.Nullable(Of Date)
  Private m_OldMod_BY As String
  Private m_OldMod_DT As System.Nullable(Of Date)
  Private m_OldActiv_YN As String
  Private m_OldName_TX As String
  Private m_OldDesc_TX As String
  Private m_OldStyle_TX As String
  Private m_OldSize_TX As String
  Private m_OldCategory_ID As System.Nullable(Of Decimal)
  Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
  Private m_OldColor_ID As System.Nullable(Of Decimal)
  Private m_OldMfg_ID As System.Nullable(Of Decimal)
  Private m_OldRef_Custom_ID As System.Nullable(Of Decimal)
  Private m_OldRef_Item_CD As String
  Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Each Old field mirrors one current field. DtoGUID, the deleted flag and ParentList have no Old
  ''' twin, so CancelEdit leaves them as they were, even when they changed during the edit.
  ''' </summary>
  Private m_OldUnit_Name_TX As String
  Private m_OldSession_ID_TX As String
  Private m_OldUserNum As String
  Private m_OldUserName As String
  ''' <summary>
  ''' Org fields are written only by AcceptChanges and read only through the Original properties.
  ''' </summary>
  Private m_OrgLot_Dtl_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' The Org set has the same 27 members as the Old set but a different lifetime. It changes at
  ''' each AcceptChanges, and BeginEdit and CancelEdit never touch it. During an edit it can
  ''' therefore hold older values than the Old set.
  ''' </summary>
  Private m_OrgLot_ID As System.Nullable(Of Decimal)
  Private m_OrgItem_ID As System.Nullable(Of Decimal)
  Private m_OrgScan_TX As String
  Private m_OrgAmount_NR As System.Nullable(Of Decimal)
  Private m_OrgQty_NR As System.Nullable(Of Decimal)
  Private m_OrgExtPrice As System.Nullable(Of Decimal)
  Private m_OrgCreat_BY As String
  Private m_OrgCreat_DT As System.Nullable(Of Date)
  Private m_OrgMod_BY As String
  Private m_OrgMod_DT As System.Nullable(Of Date)
  Private m_OrgActiv_YN As String
  Private m_OrgName_TX As String
  Private m_OrgDesc_TX As String
  Private m_OrgStyle_TX As String
  Private m_OrgSize_TX As String
  Private m_OrgCategory_ID As System.Nullable(Of Decimal)
  Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
  Private m_OrgColor_ID As System.Nullable(Of Decimal)
  Private m_OrgMfg_ID As System.Nullable(Of Decimal)
  Private m_OrgRef_Custom_ID As System.Nullable(Of Decimal)
  Private m_OrgRef_Item_CD As String
  Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
  Private m_OrgUnit_Name_TX As String
  Private m_OrgSession_ID_TX As String
  Private m_OrgUserNum As String
  Private m_OrgUserName As String

  ''' <summary>
  ''' When this is Nothing, CancelEdit removes nothing. The list is never told about the object
  ''' here; the field only records it.
  ''' </summary>
  Friend m_ParentList As V_LotDtlCollection

  ''' <summary>
  ''' Both values are set through the properties, so both raise change notices. Mod_DT takes local
  ''' time from Now(), not UTC.
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    ' The setter compares before storing. If Activ_YN already holds "Y", no notice is raised. Any
    ' other non-empty value, or Nothing, is replaced and announced.
    Activ_YN = "Y"
    ' Now() is a Date, widened to Nullable(Of Date) for the setter. If Mod_DT is empty at this
    ' point, the setter's first branch stores it and notifies.
    Mod_DT = Now()
  End Sub
  ''' <summary>
  ''' GetClone builds its copies with this constructor, so whatever LoadNew sets up on a new object
  ''' applies to clones too, before their values are copied in.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub
  ''' <summary>
  ''' Fields are set directly, so no change notices fire. Unlike Sub New(), this overload does not
  ''' call LoadNew. The Org and Old snapshots stay Nothing until AcceptChanges or BeginEdit runs.
  ''' </summary>
  Public Sub New(ByVal nLot_Dtl_ID As System.Nullable(Of Decimal), ByVal nLot_ID As System.Nullable(Of Decimal), ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nScan_TX As String, ByVal nAmount_NR As System.Nullable(Of Decimal), ByVal nQty_NR As System.Nullable(Of Decimal), ByVal nExtPrice As System.Nullable(Of Decimal), ByVal nCreat_BY As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nActiv_YN As String, ByVal nName_TX As String, ByVal nDesc_TX As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nSub_Category_ID As System.Nullable(Of Decimal), ByVal nColor_ID As System.Nullable(Of Decimal), ByVal nMfg_ID As System.Nullable(Of Decimal), ByVal nRef_Custom_ID As System.Nullable(Of Decimal), ByVal nRef_Item_CD As String, ByVal nRef_Unit_CD As System.Nullable(Of Decimal), ByVal nUnit_Name_TX As String, ByVal nSession_ID_TX As String, ByVal nUserNum As String, ByVal nUserName As String)
    ' The parameters are positional and many share a type. Swapping two Nullable(Of Decimal) or
    ' two String arguments at a call site compiles and stores the values in the wrong fields. The
    ' order here follows the field declarations.
    m_Lot_Dtl_ID = nLot_Dtl_ID
    m_Lot_ID = nLot_ID
    m_Item_ID = nItem_ID
    m_Scan_TX = nScan_TX
    m_Amount_NR = nAmount_NR
    m_Qty_NR = nQty_NR
    m_ExtPrice = nExtPrice
    m_Creat_BY = nCreat_BY
    m_Creat_DT = nCreat_DT
    m_Mod_BY = nMod_BY
    m_Mod_DT = nMod_DT
    m_Activ_YN = nActiv_YN
    m_Name_TX = nName_TX
    m_Desc_TX = nDesc_TX
    m_Style_TX = nStyle_TX
    m_Size_TX = nSize_TX
    m_Category_ID = nCategory_ID
    m_Sub_Category_ID = nSub_Category_ID
    m_Color_ID = nColor_ID
    m_Mfg_ID = nMfg_ID
    m_Ref_Custom_ID = nRef_Custom_ID
    m_Ref_Item_CD = nRef_Item_CD
    m_Ref_Unit_CD = nRef_Unit_CD
    m_Unit_Name_TX = nUnit_Name_TX
    m_Session_ID_TX = nSession_ID_TX
    m_UserNum = nUserNum
    m_UserName = nUserName
  End Sub

  ''' <summary>
  ''' m_ParentList is also Friend, so code in this assembly can set it without going through this
  ''' property. CancelEdit reads it to drop new objects.
  ''' </summary>
  Public Property ParentList() As V_LotDtlCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As V_LotDtlCollection)
      ' The setter stores the reference as given and raises no notice. Assigning Nothing stops
      ' CancelEdit from removing the object, and assigning a list does not add the object to it.
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' The Org copy is made before MyBase.AcceptChanges runs. Until this method first runs, every
  ''' Original property returns Nothing.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    ' Copies every current field into its Org twin; DtoGUID and IsDeleted are not part of this
    ' snapshot. Example: load Qty_NR = 2 with Accept True, set it to 5, and OriginalQty_NR still
    ' returns 2. After the next AcceptChanges it returns 5.
    m_OrgLot_Dtl_ID = m_Lot_Dtl_ID
    m_OrgLot_ID = m_Lot_ID
    m_OrgItem_ID = m_Item_ID
    m_OrgScan_TX = m_Scan_TX
    m_OrgAmount_NR = m_Amount_NR
    m_OrgQty_NR = m_Qty_NR
    m_OrgExtPrice = m_ExtPrice
    m_OrgCreat_BY = m_Creat_BY
    m_OrgCreat_DT = m_Creat_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgActiv_YN = m_Activ_YN
    m_OrgName_TX = m_Name_TX
    m_OrgDesc_TX = m_Desc_TX
    m_OrgStyle_TX = m_Style_TX
    m_OrgSize_TX = m_Size_TX
    m_OrgCategory_ID = m_Category_ID
    m_OrgSub_Category_ID = m_Sub_Category_ID
    m_OrgColor_ID = m_Color_ID
    m_OrgMfg_ID = m_Mfg_ID
    m_OrgRef_Custom_ID = m_Ref_Custom_ID
    m_OrgRef_Item_CD = m_Ref_Item_CD
    m_OrgRef_Unit_CD = m_Ref_Unit_CD
    m_OrgUnit_Name_TX = m_Unit_Name_TX
    m_OrgSession_ID_TX = m_Session_ID_TX
    m_OrgUserNum = m_UserNum
    m_OrgUserName = m_UserName
    ' Runs after the copy, so the Org fields are already filled when the base class acts. The Old
    ' snapshot is left alone, so a CancelEdit later in the same edit still returns to the
    ' pre-BeginEdit values, not to the accepted ones.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' m_Editing is declared in the base class and, within this class, only CancelEdit clears it. A
  ''' new snapshot is therefore taken only once an earlier edit has been closed.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    ' Only the first BeginEdit takes a snapshot. Repeated calls keep the earlier one, so
    ' CancelEdit returns to the state before the first call.
    If Not m_Editing Then
      ' The snapshot reads the fields, not the properties, so no getter runs and no notice fires.
      ' Example: Qty_NR is 2, BeginEdit, set 5, BeginEdit again, set 7, CancelEdit. Qty_NR is back
      ' to 2, because the second call skipped this block.
      m_OldLot_Dtl_ID = m_Lot_Dtl_ID
      m_OldLot_ID = m_Lot_ID
      m_OldItem_ID = m_Item_ID
      m_OldScan_TX = m_Scan_TX
      m_OldAmount_NR = m_Amount_NR
      m_OldQty_NR = m_Qty_NR
      m_OldExtPrice = m_ExtPrice
      m_OldCreat_BY = m_Creat_BY
      m_OldCreat_DT = m_Creat_DT
      m_OldMod_BY = m_Mod_BY
      m_OldMod_DT = m_Mod_DT
      m_OldActiv_YN = m_Activ_YN
      m_OldName_TX = m_Name_TX
      m_OldDesc_TX = m_Desc_TX
      m_OldStyle_TX = m_Style_TX
      m_OldSize_TX = m_Size_TX
      m_OldCategory_ID = m_Category_ID
      m_OldSub_Category_ID = m_Sub_Category_ID
      m_OldColor_ID = m_Color_ID
      m_OldMfg_ID = m_Mfg_ID
      m_OldRef_Custom_ID = m_Ref_Custom_ID
      m_OldRef_Item_CD = m_Ref_Item_CD
      m_OldRef_Unit_CD = m_Ref_Unit_CD
      m_OldUnit_Name_TX = m_Unit_Name_TX
      m_OldSession_ID_TX = m_Session_ID_TX
      m_OldUserNum = m_UserNum
      m_OldUserName = m_UserName
    End If
    ' Set even on repeat calls. Nothing here counts nested BeginEdit calls, so a single CancelEdit
    ' ends all of them.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the Old snapshot only when an edit is open, then may drop a new object from its list,
  ''' then closes the edit. Every field written since BeginEdit reverts with the rest, including
  ''' values that LoadDataFromDto brought in.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    ' Fields are restored straight from the Old snapshot, not through the setters, so no
    ' property-change notices fire for the reverted values.
    If m_Editing Then
      ' Each field is assigned back without comparison, so unchanged values are rewritten too.
      ' Reverted and unchanged fields alike raise no notice.
      m_Lot_Dtl_ID = m_OldLot_Dtl_ID
      m_Lot_ID = m_OldLot_ID
      m_Item_ID = m_OldItem_ID
      m_Scan_TX = m_OldScan_TX
      m_Amount_NR = m_OldAmount_NR
      m_Qty_NR = m_OldQty_NR
      m_ExtPrice = m_OldExtPrice
      m_Creat_BY = m_OldCreat_BY
      m_Creat_DT = m_OldCreat_DT
      m_Mod_BY = m_OldMod_BY
      m_Mod_DT = m_OldMod_DT
      m_Activ_YN = m_OldActiv_YN
      m_Name_TX = m_OldName_TX
      m_Desc_TX = m_OldDesc_TX
      m_Style_TX = m_OldStyle_TX
      m_Size_TX = m_OldSize_TX
      m_Category_ID = m_OldCategory_ID
      m_Sub_Category_ID = m_OldSub_Category_ID
      m_Color_ID = m_OldColor_ID
      m_Mfg_ID = m_OldMfg_ID
      m_Ref_Custom_ID = m_OldRef_Custom_ID
      m_Ref_Item_CD = m_OldRef_Item_CD
      m_Ref_Unit_CD = m_OldRef_Unit_CD
      m_Unit_Name_TX = m_OldUnit_Name_TX
      m_Session_ID_TX = m_OldSession_ID_TX
      m_UserNum = m_OldUserNum
      m_UserName = m_OldUserName
    End If
    ' This removal sits outside the m_Editing check. Cancelling a new object that belongs to a
    ' list therefore drops it from the list even if BeginEdit was never called.
    If m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
    ' Cleared last, so a second CancelEdit in a row restores nothing. It still reaches the removal
    ' line above whenever m_NewObject is set and ParentList is not Nothing.
    m_Editing = False
  End Sub

  ''' <summary>
  ''' Unlike the other properties, setting DtoGUID raises no change notice.
  ''' </summary>
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As System.Guid)
      m_DtoGUID = value
    End Set
  End Property
  ''' <summary>
  ''' PkId reads this property. LoadDataFromDto, GetDto and GetClone also go through the property
  ''' rather than the field, so they all see the same value.
  ''' </summary>
  Public Property Lot_Dtl_ID() As System.Nullable(Of Decimal)
    Get
      ' An unset field returns an empty Nullable, the same as returning the field itself.
      If Not m_Lot_Dtl_ID.HasValue Then Return Nothing
      Return m_Lot_Dtl_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      ' A change is stored and announced only when the value goes from null to set, from set to
      ' null, or between two different values. Assigning the current value, or null over null,
      ' does nothing. Decimal equality ignores scale, so assigning 1.00 over a stored 1.0 keeps
      ' 1.0 and raises no event.
      If Value.HasValue And Not m_Lot_Dtl_ID.HasValue Then
        ' First branch: the field was empty and a value arrives. Example: stored Nothing, assign
        ' 12, and 12 is stored with one notice.
        m_Lot_Dtl_ID = Value
        MyBase.NotifyPropertyChanged("Lot_Dtl_ID")
      ElseIf m_Lot_Dtl_ID.HasValue And Not Value.HasValue Then
        ' Second branch: a stored value is cleared. Example: stored 12, assign Nothing, and the
        ' field becomes empty with one notice.
        m_Lot_Dtl_ID = Value
        MyBase.NotifyPropertyChanged("Lot_Dtl_ID")
      ElseIf Value.HasValue AndAlso m_Lot_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Lot_Dtl_ID) Then
        m_Lot_Dtl_ID = Value
        MyBase.NotifyPropertyChanged("Lot_Dtl_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same three-branch rule as Lot_Dtl_ID, announced under "Lot_ID". The name string is typed out
  ''' in each branch, so a rename must update all three.
  ''' </summary>
  Public Property Lot_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Lot_ID.HasValue Then Return Nothing
      Return m_Lot_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      ' The first two tests use And, which evaluates both sides. HasValue cannot throw, so the
      ' result matches a short-circuit test.
      If Value.HasValue And Not m_Lot_ID.HasValue Then
        m_Lot_ID = Value
        MyBase.NotifyPropertyChanged("Lot_ID")
      ElseIf m_Lot_ID.HasValue And Not Value.HasValue Then
        m_Lot_ID = Value
        MyBase.NotifyPropertyChanged("Lot_ID")
      ElseIf Value.HasValue AndAlso m_Lot_ID.HasValue AndAlso Not Value.Equals(m_Lot_ID) Then
        m_Lot_ID = Value
        MyBase.NotifyPropertyChanged("Lot_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable rule, announced as "Item_ID". No lookup or check on the id happens here; any
  ''' decimal is stored.
  ''' </summary>
  Public Property Item_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Item_ID.HasValue Then Return Nothing
      Return m_Item_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Item_ID.HasValue Then
        m_Item_ID = Value
        MyBase.NotifyPropertyChanged("Item_ID")
      ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
        m_Item_ID = Value
        MyBase.NotifyPropertyChanged("Item_ID")
      ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
        m_Item_ID = Value
        MyBase.NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Returns the field as stored, which may be Nothing or "" for the same logical empty value.
  ''' </summary>
  Public Property Scan_TX() As String
    Get
      Return m_Scan_TX
    End Get
    Set(ByVal Value As String)
      ' Null and empty strings count as the same value here, so switching between them stores
      ' nothing and raises no notice. If m_Scan_TX is Nothing and "" is assigned, the field stays
      ' Nothing. Two non-empty values are compared with String.Equals, which is ordinal and
      ' case-sensitive, so "ab" replacing "AB" counts as a change.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scan_TX) Then
        ' Example: stored Nothing, assign "X", and "X" is stored with a notice. Whitespace counts
        ' as content, so " " over Nothing is also stored and announced.
        m_Scan_TX = Value
        MyBase.NotifyPropertyChanged("Scan_TX")
      ElseIf Not String.IsNullOrEmpty(m_Scan_TX) And String.IsNullOrEmpty(Value) Then
        ' Example: stored "AB", assign "", and "" is stored with a notice. Assigning Nothing after
        ' that matches no branch, because both are empty, so "" stays.
        m_Scan_TX = Value
        MyBase.NotifyPropertyChanged("Scan_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scan_TX) AndAlso Not Value.Equals(m_Scan_TX) Then
        m_Scan_TX = Value
        MyBase.NotifyPropertyChanged("Scan_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable rule. No method in this class ties Amount_NR, Qty_NR and ExtPrice together, so
  ''' each is set on its own.
  ''' </summary>
  Public Property Amount_NR() As System.Nullable(Of Decimal)
    Get
      If Not m_Amount_NR.HasValue Then Return Nothing
      Return m_Amount_NR.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Amount_NR.HasValue Then
        m_Amount_NR = Value
        MyBase.NotifyPropertyChanged("Amount_NR")
      ElseIf m_Amount_NR.HasValue And Not Value.HasValue Then
        m_Amount_NR = Value
        MyBase.NotifyPropertyChanged("Amount_NR")
      ElseIf Value.HasValue AndAlso m_Amount_NR.HasValue AndAlso Not Value.Equals(m_Amount_NR) Then
        m_Amount_NR = Value
        MyBase.NotifyPropertyChanged("Amount_NR")
      End If
    End Set
  End Property
  ''' <summary>
  ''' There is no range check. Zero and negative quantities are stored like any other value, and
  ''' zero over an empty field counts as a change, because zero is a value.
  ''' </summary>
  Public Property Qty_NR() As System.Nullable(Of Decimal)
    Get
      If Not m_Qty_NR.HasValue Then Return Nothing
      Return m_Qty_NR.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Qty_NR.HasValue Then
        m_Qty_NR = Value
        MyBase.NotifyPropertyChanged("Qty_NR")
      ElseIf m_Qty_NR.HasValue And Not Value.HasValue Then
        m_Qty_NR = Value
        MyBase.NotifyPropertyChanged("Qty_NR")
      ElseIf Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Equals(m_Qty_NR) Then
        m_Qty_NR = Value
        MyBase.NotifyPropertyChanged("Qty_NR")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same change rule as the other nullable properties. ExtPrice is stored as given and is not
  ''' derived from Qty_NR or Amount_NR here.
  ''' </summary>
  Public Property ExtPrice() As System.Nullable(Of Decimal)
    Get
      If Not m_ExtPrice.HasValue Then Return Nothing
      Return m_ExtPrice.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_ExtPrice.HasValue Then
        m_ExtPrice = Value
        MyBase.NotifyPropertyChanged("ExtPrice")
      ElseIf m_ExtPrice.HasValue And Not Value.HasValue Then
        m_ExtPrice = Value
        MyBase.NotifyPropertyChanged("ExtPrice")
      ElseIf Value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not Value.Equals(m_ExtPrice) Then
        m_ExtPrice = Value
        MyBase.NotifyPropertyChanged("ExtPrice")
      End If
    End Set
  End Property
  ''' <summary>
  ''' String rule as for Scan_TX. No method here stamps this field; it comes from the full
  ''' constructor, a dto, a clone or a caller.
  ''' </summary>
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        MyBase.NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        MyBase.NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        MyBase.NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Nullable Date with the same three branches. No method here fills it on its own.
  ''' </summary>
  Public Property Creat_DT() As System.Nullable(Of Date)
    Get
      If Not m_Creat_DT.HasValue Then Return Nothing
      Return m_Creat_DT.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Date))
      ' Date comparison uses DateTime.Equals, which compares ticks only. The same instant with a
      ' different Kind counts as unchanged, and the stored value keeps its old Kind.
      If Value.HasValue And Not m_Creat_DT.HasValue Then
        m_Creat_DT = Value
        MyBase.NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
        m_Creat_DT = Value
        MyBase.NotifyPropertyChanged("Creat_DT")
      ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
        m_Creat_DT = Value
        MyBase.NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same string rule. Edits to other properties do not update it here.
  ''' </summary>
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        MyBase.NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
        m_Mod_BY = Value
        MyBase.NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        MyBase.NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property
  ''' <summary>
  ''' LoadDefaults writes here through this setter. Later edits to other properties do not refresh
  ''' it in this class.
  ''' </summary>
  Public Property Mod_DT() As System.Nullable(Of Date)
    Get
      If Not m_Mod_DT.HasValue Then Return Nothing
      Return m_Mod_DT.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Date))
      If Value.HasValue And Not m_Mod_DT.HasValue Then
        m_Mod_DT = Value
        MyBase.NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
        m_Mod_DT = Value
        MyBase.NotifyPropertyChanged("Mod_DT")
      ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        MyBase.NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Returns whatever non-empty string or empty value was last stored; LoadDefaults starts it at
  ''' "Y".
  ''' </summary>
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      ' Any non-empty string is accepted, and nothing here limits it to Y or N.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        MyBase.NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
        m_Activ_YN = Value
        MyBase.NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
        m_Activ_YN = Value
        MyBase.NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same string rule, announced as "Name_TX".
  ''' </summary>
  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
        m_Name_TX = Value
        MyBase.NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Name_TX = Value
        MyBase.NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
        m_Name_TX = Value
        MyBase.NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same string rule, announced as "Desc_TX". Length is not limited here.
  ''' </summary>
  Public Property Desc_TX() As String
    Get
      Return m_Desc_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
        m_Desc_TX = Value
        MyBase.NotifyPropertyChanged("Desc_TX")
      ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
        m_Desc_TX = Value
        MyBase.NotifyPropertyChanged("Desc_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX) Then
        m_Desc_TX = Value
        MyBase.NotifyPropertyChanged("Desc_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same string rule, announced as "Style_TX".
  ''' </summary>
  Public Property Style_TX() As String
    Get
      Return m_Style_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
        m_Style_TX = Value
        MyBase.NotifyPropertyChanged("Style_TX")
      ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
        m_Style_TX = Value
        MyBase.NotifyPropertyChanged("Style_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not Value.Equals(m_Style_TX) Then
        m_Style_TX = Value
        MyBase.NotifyPropertyChanged("Style_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same string rule, announced as "Size_TX".
  ''' </summary>
  Public Property Size_TX() As String
    Get
      Return m_Size_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
        m_Size_TX = Value
        MyBase.NotifyPropertyChanged("Size_TX")
      ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
        m_Size_TX = Value
        MyBase.NotifyPropertyChanged("Size_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
        m_Size_TX = Value
        MyBase.NotifyPropertyChanged("Size_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Category_ID and Sub_Category_ID are stored independently, and nothing here checks one against
  ''' the other.
  ''' </summary>
  Public Property Category_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Category_ID.HasValue Then Return Nothing
      Return m_Category_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Category_ID.HasValue Then
        m_Category_ID = Value
        MyBase.NotifyPropertyChanged("Category_ID")
      ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
        m_Category_ID = Value
        MyBase.NotifyPropertyChanged("Category_ID")
      ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
        m_Category_ID = Value
        MyBase.NotifyPropertyChanged("Category_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable rule, announced as "Sub_Category_ID".
  ''' </summary>
  Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Sub_Category_ID.HasValue Then Return Nothing
      Return m_Sub_Category_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
        m_Sub_Category_ID = Value
        MyBase.NotifyPropertyChanged("Sub_Category_ID")
      ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
        m_Sub_Category_ID = Value
        MyBase.NotifyPropertyChanged("Sub_Category_ID")
      ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
        m_Sub_Category_ID = Value
        MyBase.NotifyPropertyChanged("Sub_Category_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable rule, announced as "Color_ID".
  ''' </summary>
  Public Property Color_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Color_ID.HasValue Then Return Nothing
      Return m_Color_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Color_ID.HasValue Then
        m_Color_ID = Value
        MyBase.NotifyPropertyChanged("Color_ID")
      ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
        m_Color_ID = Value
        MyBase.NotifyPropertyChanged("Color_ID")
      ElseIf Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID) Then
        m_Color_ID = Value
        MyBase.NotifyPropertyChanged("Color_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable rule, announced as "Mfg_ID".
  ''' </summary>
  Public Property Mfg_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Mfg_ID.HasValue Then Return Nothing
      Return m_Mfg_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Mfg_ID.HasValue Then
        m_Mfg_ID = Value
        MyBase.NotifyPropertyChanged("Mfg_ID")
      ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
        m_Mfg_ID = Value
        MyBase.NotifyPropertyChanged("Mfg_ID")
      ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
        m_Mfg_ID = Value
        MyBase.NotifyPropertyChanged("Mfg_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same nullable rule, announced as "Ref_Custom_ID".
  ''' </summary>
  Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
    Get
      If Not m_Ref_Custom_ID.HasValue Then Return Nothing
      Return m_Ref_Custom_ID.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Ref_Custom_ID.HasValue Then
        m_Ref_Custom_ID = Value
        MyBase.NotifyPropertyChanged("Ref_Custom_ID")
      ElseIf m_Ref_Custom_ID.HasValue And Not Value.HasValue Then
        m_Ref_Custom_ID = Value
        MyBase.NotifyPropertyChanged("Ref_Custom_ID")
      ElseIf Value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not Value.Equals(m_Ref_Custom_ID) Then
        m_Ref_Custom_ID = Value
        MyBase.NotifyPropertyChanged("Ref_Custom_ID")
      End If
    End Set
  End Property
  ''' <summary>
  ''' A String, so it follows the string rule, where Nothing and "" are equal and the comparison is
  ''' case-sensitive.
  ''' </summary>
  Public Property Ref_Item_CD() As String
    Get
      Return m_Ref_Item_CD
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
        m_Ref_Item_CD = Value
        MyBase.NotifyPropertyChanged("Ref_Item_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Item_CD = Value
        MyBase.NotifyPropertyChanged("Ref_Item_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD) Then
        m_Ref_Item_CD = Value
        MyBase.NotifyPropertyChanged("Ref_Item_CD")
      End If
    End Set
  End Property
  ''' <summary>
  ''' A Nullable(Of Decimal), so it follows the numeric rule, unlike Ref_Item_CD, which is a String.
  ''' </summary>
  Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
    Get
      If Not m_Ref_Unit_CD.HasValue Then Return Nothing
      Return m_Ref_Unit_CD.Value
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If Value.HasValue And Not m_Ref_Unit_CD.HasValue Then
        m_Ref_Unit_CD = Value
        MyBase.NotifyPropertyChanged("Ref_Unit_CD")
      ElseIf m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
        m_Ref_Unit_CD = Value
        MyBase.NotifyPropertyChanged("Ref_Unit_CD")
      ElseIf Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
        m_Ref_Unit_CD = Value
        MyBase.NotifyPropertyChanged("Ref_Unit_CD")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same string rule, announced as "Unit_Name_TX". It is stored as given and not looked up from
  ''' Ref_Unit_CD.
  ''' </summary>
  Public Property Unit_Name_TX() As String
    Get
      Return m_Unit_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
        m_Unit_Name_TX = Value
        MyBase.NotifyPropertyChanged("Unit_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Unit_Name_TX = Value
        MyBase.NotifyPropertyChanged("Unit_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX) Then
        m_Unit_Name_TX = Value
        MyBase.NotifyPropertyChanged("Unit_Name_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Same string rule, announced as "Session_ID_TX".
  ''' </summary>
  Public Property Session_ID_TX() As String
    Get
      Return m_Session_ID_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Session_ID_TX) Then
        m_Session_ID_TX = Value
        MyBase.NotifyPropertyChanged("Session_ID_TX")
      ElseIf Not String.IsNullOrEmpty(m_Session_ID_TX) And String.IsNullOrEmpty(Value) Then
        m_Session_ID_TX = Value
        MyBase.NotifyPropertyChanged("Session_ID_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Session_ID_TX) AndAlso Not Value.Equals(m_Session_ID_TX) Then
        m_Session_ID_TX = Value
        MyBase.NotifyPropertyChanged("Session_ID_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' A String, so "007" and "7" are different values and replacing one with the other is a change.
  ''' </summary>
  Public Property UserNum() As String
    Get
      Return m_UserNum
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserNum) Then
        m_UserNum = Value
        MyBase.NotifyPropertyChanged("UserNum")
      ElseIf Not String.IsNullOrEmpty(m_UserNum) And String.IsNullOrEmpty(Value) Then
        m_UserNum = Value
        MyBase.NotifyPropertyChanged("UserNum")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserNum) AndAlso Not Value.Equals(m_UserNum) Then
        m_UserNum = Value
        MyBase.NotifyPropertyChanged("UserNum")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Last of the 27 properties; same string rule, announced as "UserName".
  ''' </summary>
  Public Property UserName() As String
    Get
      Return m_UserName
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserName) Then
        m_UserName = Value
        MyBase.NotifyPropertyChanged("UserName")
      ElseIf Not String.IsNullOrEmpty(m_UserName) And String.IsNullOrEmpty(Value) Then
        m_UserName = Value
        MyBase.NotifyPropertyChanged("UserName")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserName) AndAlso Not Value.Equals(m_UserName) Then
        m_UserName = Value
        MyBase.NotifyPropertyChanged("UserName")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Returns Nothing until AcceptChanges first runs. After that it holds the value at the last
  ''' AcceptChanges, not the value before the current edit.
  ''' </summary>
  Public ReadOnly Property OriginalLot_Dtl_ID() As System.Nullable(Of Decimal)
    Get
      ' Returns the Org field directly, without the HasValue check the current getters use. The
      ' result is the same Nullable either way.
      Return m_OrgLot_Dtl_ID
    End Get
  End Property
  ''' <summary>
  ''' The Original properties have no setters. They move only through AcceptChanges, called directly
  ''' or through LoadDataFromDto with Accept set to True.
  ''' </summary>
  Public ReadOnly Property OriginalLot_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgLot_ID
    End Get
  End Property
  Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property
  ''' <summary>
  ''' An empty string and Nothing are both possible here, matching whatever Scan_TX held at the last
  ''' AcceptChanges.
  ''' </summary>
  Public ReadOnly Property OriginalScan_TX() As String
    Get
      Return m_OrgScan_TX
    End Get
  End Property
  Public ReadOnly Property OriginalAmount_NR() As System.Nullable(Of Decimal)
    Get
      Return m_OrgAmount_NR
    End Get
  End Property
  Public ReadOnly Property OriginalQty_NR() As System.Nullable(Of Decimal)
    Get
      Return m_OrgQty_NR
    End Get
  End Property
  Public ReadOnly Property OriginalExtPrice() As System.Nullable(Of Decimal)
    Get
      Return m_OrgExtPrice
    End Get
  End Property
  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property
  Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property
  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property
  Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgMod_DT
    End Get
  End Property
  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property
  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return m_OrgName_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDesc_TX() As String
    Get
      Return m_OrgDesc_TX
    End Get
  End Property
  Public ReadOnly Property OriginalStyle_TX() As String
    Get
      Return m_OrgStyle_TX
    End Get
  End Property
  Public ReadOnly Property OriginalSize_TX() As String
    Get
      Return m_OrgSize_TX
    End Get
  End Property
  Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgCategory_ID
    End Get
  End Property
  Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgSub_Category_ID
    End Get
  End Property
  Public ReadOnly Property OriginalColor_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgColor_ID
    End Get
  End Property
  Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgMfg_ID
    End Get
  End Property
  Public ReadOnly Property OriginalRef_Custom_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgRef_Custom_ID
    End Get
  End Property
  Public ReadOnly Property OriginalRef_Item_CD() As String
    Get
      Return m_OrgRef_Item_CD
    End Get
  End Property
  Public ReadOnly Property OriginalRef_Unit_CD() As System.Nullable(Of Decimal)
    Get
      Return m_OrgRef_Unit_CD
    End Get
  End Property
  Public ReadOnly Property OriginalUnit_Name_TX() As String
    Get
      Return m_OrgUnit_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalSession_ID_TX() As String
    Get
      Return m_OrgSession_ID_TX
    End Get
  End Property
  Public ReadOnly Property OriginalUserNum() As String
    Get
      Return m_OrgUserNum
    End Get
  End Property
  ''' <summary>
  ''' Last of the 27 Original properties, one for each current field.
  ''' </summary>
  Public ReadOnly Property OriginalUserName() As String
    Get
      Return m_OrgUserName
    End Get
  End Property

  ''' <summary>
  ''' Boxes Lot_Dtl_ID, so an unset id yields Nothing rather than a number.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      ' Reads the property, so it follows Lot_Dtl_ID exactly. A clone reports the same PkId as its
      ' source, because GetClone copies Lot_Dtl_ID.
      Return Lot_Dtl_ID
    End Get
  End Property

  ''' <summary>
  ''' Single-argument form for callers that want the loaded values to become the originals at once.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_LotDtl)
    ' Loads and accepts in one step, so afterward every Original property equals the loaded value.
    LoadDataFromDto(dto, True)
  End Sub
  ''' <summary>
  ''' Values go through the property setters, so only fields that differ from the current ones raise
  ''' notices. An empty string from the dto leaves a Nothing field as Nothing, and the reverse.
  ''' AcceptChanges runs after EndDataLoad so the originals hold the loaded values, and child dtos
  ''' load after that either way. The Old snapshot and the edit state are not touched.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_LotDtl, ByVal Accept As Boolean)
    ' StartDataLoad and EndDataLoad bracket every property write below. Both run only if dto is
    ' not Nothing and no setter throws.
    MyBase.StartDataLoad()
    ' dto must not be Nothing, because its members are read below without a check.
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    ' Goes straight to the base class. It is in neither snapshot, so CancelEdit and the Original
    ' properties do not cover it.
    MyBase.IsDeleted = dto.IsDeleted
    ' Fields load in declaration order. Each of the 27 setters compares with the current value, so
    ' reloading a dto into an object that already holds its values stores nothing new in them.
    Me.Lot_Dtl_ID = dto.Lot_Dtl_ID
    Me.Lot_ID = dto.Lot_ID
    Me.Item_ID = dto.Item_ID
    Me.Scan_TX = dto.Scan_TX
    Me.Amount_NR = dto.Amount_NR
    Me.Qty_NR = dto.Qty_NR
    Me.ExtPrice = dto.ExtPrice
    Me.Creat_BY = dto.Creat_BY
    Me.Creat_DT = dto.Creat_DT
    Me.Mod_BY = dto.Mod_BY
    Me.Mod_DT = dto.Mod_DT
    Me.Activ_YN = dto.Activ_YN
    Me.Name_TX = dto.Name_TX
    Me.Desc_TX = dto.Desc_TX
    Me.Style_TX = dto.Style_TX
    Me.Size_TX = dto.Size_TX
    Me.Category_ID = dto.Category_ID
    Me.Sub_Category_ID = dto.Sub_Category_ID
    Me.Color_ID = dto.Color_ID
    Me.Mfg_ID = dto.Mfg_ID
    Me.Ref_Custom_ID = dto.Ref_Custom_ID
    Me.Ref_Item_CD = dto.Ref_Item_CD
    Me.Ref_Unit_CD = dto.Ref_Unit_CD
    Me.Unit_Name_TX = dto.Unit_Name_TX
    Me.Session_ID_TX = dto.Session_ID_TX
    Me.UserNum = dto.UserNum
    Me.UserName = dto.UserName
    ' Ends the load before AcceptChanges, so the Org copy is taken from a completed load.
    MyBase.EndDataLoad()
    ' With Accept set to False, the Org fields keep the values from the previous AcceptChanges.
    ' Example: accepted Qty_NR is 2, a dto with 4 loads without accepting, so Qty_NR is 4 and
    ' OriginalQty_NR is still 2.
    If Accept Then AcceptChanges()
    ' Runs last whether or not the load was accepted.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a fresh dto from the current values and the base flags, stores it in m_Dto, then lets
  ''' child dtos attach before returning it.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoV_LotDtl
    ' Each call builds a new dto and replaces m_Dto, so a dto returned earlier does not see later
    ' edits. GetChildDtos runs only after m_Dto holds the new instance.
    m_Dto = New PosCommon.dtoV_LotDtl
    m_Dto.DtoGUID = DtoGUID
    ' IsDeleted goes out as the base class reports it, independent of the inserted and changed
    ' flags below.
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence, so an inserted object never also sets HasChanges on the dto,
    ' whatever its edits. An object that is neither inserted nor changed leaves both flags at the
    ' dto's own defaults.
    If IsInserted Then m_Dto.IsInserted = True Else If HasChanges Then m_Dto.HasChanges = True
    ' Values are read through the getters, so empty Nullables stay empty, and strings go out as
    ' stored, Nothing or "".
    m_Dto.Lot_Dtl_ID = Me.Lot_Dtl_ID
    m_Dto.Lot_ID = Me.Lot_ID
    m_Dto.Item_ID = Me.Item_ID
    m_Dto.Scan_TX = Me.Scan_TX
    m_Dto.Amount_NR = Me.Amount_NR
    m_Dto.Qty_NR = Me.Qty_NR
    m_Dto.ExtPrice = Me.ExtPrice
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Activ_YN = Me.Activ_YN
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.Desc_TX = Me.Desc_TX
    m_Dto.Style_TX = Me.Style_TX
    m_Dto.Size_TX = Me.Size_TX
    m_Dto.Category_ID = Me.Category_ID
    m_Dto.Sub_Category_ID = Me.Sub_Category_ID
    m_Dto.Color_ID = Me.Color_ID
    m_Dto.Mfg_ID = Me.Mfg_ID
    m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID
    m_Dto.Ref_Item_CD = Me.Ref_Item_CD
    m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
    m_Dto.Unit_Name_TX = Me.Unit_Name_TX
    m_Dto.Session_ID_TX = Me.Session_ID_TX
    m_Dto.UserNum = Me.UserNum
    m_Dto.UserName = Me.UserName
    ' Called after every field is set, so it works with a fully filled m_Dto.
    GetChildDtos()
    Return m_Dto
  End Function
  ''' <summary>
  ''' Copies the 27 values through the setters. Because the setters treat Nothing and "" alike, a
  ''' string field in the clone may hold Nothing where the source held "", or the reverse; nullable
  ''' values copy exactly.
  ''' </summary>
  Public Function GetClone() As V_LotDtl
    ' The clone gets a fresh DtoGUID, so it does not match this object's dto. It is built with Sub
    ' New(), so LoadNew runs first and the initializer then sets each property through its setter.
    ' Original values, the edit snapshot, ParentList, m_Dto and the deleted flag are not copied.
    Return New V_LotDtl With {.DtoGUID = Guid.NewGuid, .Lot_Dtl_ID = Me.Lot_Dtl_ID, .Lot_ID = Me.Lot_ID, .Item_ID = Me.Item_ID, .Scan_TX = Me.Scan_TX, .Amount_NR = Me.Amount_NR, .Qty_NR = Me.Qty_NR, .ExtPrice = Me.ExtPrice, .Creat_BY = Me.Creat_BY, .Creat_DT = Me.Creat_DT, .Mod_BY = Me.Mod_BY, .Mod_DT = Me.Mod_DT, .Activ_YN = Me.Activ_YN, .Name_TX = Me.Name_TX, .Desc_TX = Me.Desc_TX, .Style_TX = Me.Style_TX, .Size_TX = Me.Size_TX, .Category_ID = Me.Category_ID, .Sub_Category_ID = Me.Sub_Category_ID, .Color_ID = Me.Color_ID, .Mfg_ID = Me.Mfg_ID, .Ref_Custom_ID = Me.Ref_Custom_ID, .Ref_Item_CD = Me.Ref_Item_CD, .Ref_Unit_CD = Me.Ref_Unit_CD, .Unit_Name_TX = Me.Unit_Name_TX, .Session_ID_TX = Me.Session_ID_TX, .UserNum = Me.UserNum, .UserName = Me.UserName}
  End Function

End Class
