' Holds one vendor record as an editable row with three parallel copies of every column: the
' current values behind the public properties, an Old snapshot that BeginEdit fills and CancelEdit
' restores, and an Org snapshot that AcceptChanges fills and the Original* read-only properties
' return. Data arrives from a dtoTabletVendors through LoadDataFromDto, which routes each value
' through the property setters between StartDataLoad and EndDataLoad and then, by default, accepts
' it. Data leaves through GetDto, which builds a fresh dto carrying insert and change flags, or
' through GetClone, which builds a new row. Setters raise NotifyPropertyChanged only when a value
' really changes, and for text columns they treat Nothing and the empty string as the same state.
Imports GalriVik
Imports PosCommon

Partial Public Class TabletVendors
  Inherits BaseBizDataObject
  ''' <summary>
  ''' Correlation key that is copied to and from the dto. It is not part of either snapshot, so
  ''' BeginEdit, CancelEdit, AcceptChanges and GetClone leave it untouched.
  ''' </summary>
  Private m_DtoGUID As System.Guid

  ''' <summary>
  ''' The dto most recently passed to LoadDataFromDto or built by GetDto. GetDto replaces it with a
  ''' new instance on every call.
  ''' </summary>
  Private m_Dto As dtoTabletVendors
  ''' <summary>
  ''' Current column values, read and written by the public properties. Each has an m_Old and an
  ''' m_Org twin. A column added or removed must be kept in step in the constructor, AcceptChanges,
  ''' BeginEdit, CancelEdit, the property list, the Original* list, LoadDataFromDto, GetDto and
  ''' GetClone.
  ''' </summary>
  Private m_Vendor_ID As Nullable(Of Decimal)
  Private m_Vendor_Name_TX As String
  Private m_Vendor_YN As String
  Private m_Mfg_YN As String
  Private m_Notes_TX As String
  Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of Date)
  Private m_Mod_BY As String
  Private m_Mod_DT As Nullable(Of Date)
  Private m_Activ_YN As String
  Private m_Address_TX As String
  Private m_City_TX As String
  Private m_State_TX As String
  Private m_Zip_TX As String
  Private m_Country_TX As String
  Private m_Ref_Address_CD As String
  Private m_Home_Phone As String
  Private m_Cell_Phone As String
  Private m_Fax_Phone As String
  Private m_Email_TX As String
  Private m_Web_TX As String
  Private m_Mfg_Type_CD As Nullable(Of Decimal)
  Private m_Name_TX As String
  Private m_Default_Terms_ID As Nullable(Of Decimal)
  Private m_Address_ID As Nullable(Of Decimal)
  Private m_Vendor_Account_TX As String
  Private m_Accounting_Link_ID As String
  Private m_Last_Sync_DT As Nullable(Of Date)
  Private m_Import_Username_TX As String
  Private m_Import_Password_TX As String
  Private m_Import_Code_TX As String
  Private m_Default_PayTo_Vendor_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Edit snapshot. BeginEdit fills it only when no edit is open, and CancelEdit copies it back, so
  ''' it holds the values from the start of the outermost edit.
  ''' </summary>
  Private m_OldVendor_ID As Nullable(Of Decimal)
  Private m_OldVendor_Name_TX As String
  Private m_OldVendor_YN As String
  Private m_OldMfg_YN As String
  Private m_OldNotes_TX As String
  Private m_OldCreat_BY As String
  Private m_OldCreat_DT As Nullable(Of Date)
  Private m_OldMod_BY As String
  Private m_OldMod_DT As Nullable(Of Date)
  Private m_OldActiv_YN As String
  Private m_OldAddress_TX As String
  Private m_OldCity_TX As String
  Private m_OldState_TX As String
  Private m_OldZip_TX As String
  Private m_OldCountry_TX As String
  Private m_OldRef_Address_CD As String
  Private m_OldHome_Phone As String
  Private m_OldCell_Phone As String
  Private m_OldFax_Phone As String
  Private m_OldEmail_TX As String
  Private m_OldWeb_TX As String
  Private m_OldMfg_Type_CD As Nullable(Of Decimal)
  Private m_OldName_TX As String
  Private m_OldDefault_Terms_ID As Nullable(Of Decimal)
  Private m_OldAddress_ID As Nullable(Of Decimal)
  Private m_OldVendor_Account_TX As String
  Private m_OldAccounting_Link_ID As String
  Private m_OldLast_Sync_DT As Nullable(Of Date)
  Private m_OldImport_Username_TX As String
  Private m_OldImport_Password_TX As String
  Private m_OldImport_Code_TX As String
  Private m_OldDefault_PayTo_Vendor_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Accepted snapshot. AcceptChanges fills it and the Original* properties return it unchanged.
  ''' Until the first AcceptChanges, every one of these is Nothing.
  ''' </summary>
  Private m_OrgVendor_ID As Nullable(Of Decimal)
  Private m_OrgVendor_Name_TX As String
  Private m_OrgVendor_YN As String
  Private m_OrgMfg_YN As String
  Private m_OrgNotes_TX As String
  Private m_OrgCreat_BY As String
  Private m_OrgCreat_DT As Nullable(Of Date)
  Private m_OrgMod_BY As String
  Private m_OrgMod_DT As Nullable(Of Date)
  Private m_OrgActiv_YN As String
  Private m_OrgAddress_TX As String
  Private m_OrgCity_TX As String
  Private m_OrgState_TX As String
  Private m_OrgZip_TX As String
  Private m_OrgCountry_TX As String
  Private m_OrgRef_Address_CD As String
  Private m_OrgHome_Phone As String
  Private m_OrgCell_Phone As String
  Private m_OrgFax_Phone As String
  Private m_OrgEmail_TX As String
  Private m_OrgWeb_TX As String
  Private m_OrgMfg_Type_CD As Nullable(Of Decimal)
  Private m_OrgName_TX As String
  Private m_OrgDefault_Terms_ID As Nullable(Of Decimal)
  Private m_OrgAddress_ID As Nullable(Of Decimal)
  Private m_OrgVendor_Account_TX As String
  Private m_OrgAccounting_Link_ID As String
  Private m_OrgLast_Sync_DT As Nullable(Of Date)
  Private m_OrgImport_Username_TX As String
  Private m_OrgImport_Password_TX As String
  Private m_OrgImport_Code_TX As String
  Private m_OrgDefault_PayTo_Vendor_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Collection that owns this row. It is Friend, so code in the same assembly can set it without
  ''' going through the ParentList property. CancelEdit reads it to drop a new row.
  ''' </summary>
  Friend m_ParentList As TabletVendorsCollection

  ''' <summary>
  ''' Blank-row constructor. GetClone builds its copy through this constructor, so whatever LoadNew
  ''' sets up happens before the cloned values are applied.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Builds a row from 32 column values, passed in the same order as the fields are declared. The
  ''' arguments go straight into the backing fields and bypass the setters. As a result, no change
  ''' notifications fire, and an empty string is kept as given rather than folded together with
  ''' Nothing. LoadNew is not called on this path, and the Original* values stay Nothing until
  ''' AcceptChanges runs.
  ''' </summary>
  Public Sub New(
    ByVal nVendor_ID As Nullable(Of Decimal) _
   , ByVal nVendor_Name_TX As String _
   , ByVal nVendor_YN As String _
   , ByVal nMfg_YN As String _
   , ByVal nNotes_TX As String _
   , ByVal nCreat_BY As String _
   , ByVal nCreat_DT As Nullable(Of Date) _
   , ByVal nMod_BY As String _
   , ByVal nMod_DT As Nullable(Of Date) _
   , ByVal nActiv_YN As String _
   , ByVal nAddress_TX As String _
   , ByVal nCity_TX As String _
   , ByVal nState_TX As String _
   , ByVal nZip_TX As String _
   , ByVal nCountry_TX As String _
   , ByVal nRef_Address_CD As String _
   , ByVal nHome_Phone As String _
   , ByVal nCell_Phone As String _
   , ByVal nFax_Phone As String _
   , ByVal nEmail_TX As String _
   , ByVal nWeb_TX As String _
   , ByVal nMfg_Type_CD As Nullable(Of Decimal) _
   , ByVal nName_TX As String _
   , ByVal nDefault_Terms_ID As Nullable(Of Decimal) _
   , ByVal nAddress_ID As Nullable(Of Decimal) _
   , ByVal nVendor_Account_TX As String _
   , ByVal nAccounting_Link_ID As String _
   , ByVal nLast_Sync_DT As Nullable(Of Date) _
   , ByVal nImport_Username_TX As String _
   , ByVal nImport_Password_TX As String _
   , ByVal nImport_Code_TX As String _
   , ByVal nDefault_PayTo_Vendor_ID As Nullable(Of Decimal)
  )
    m_Vendor_ID = nVendor_ID
    m_Vendor_Name_TX = nVendor_Name_TX
    m_Vendor_YN = nVendor_YN
    m_Mfg_YN = nMfg_YN
    m_Notes_TX = nNotes_TX
    m_Creat_BY = nCreat_BY
    m_Creat_DT = nCreat_DT
    m_Mod_BY = nMod_BY
    m_Mod_DT = nMod_DT
    m_Activ_YN = nActiv_YN
    m_Address_TX = nAddress_TX
    m_City_TX = nCity_TX
    m_State_TX = nState_TX
    m_Zip_TX = nZip_TX
    m_Country_TX = nCountry_TX
    m_Ref_Address_CD = nRef_Address_CD
    m_Home_Phone = nHome_Phone
    m_Cell_Phone = nCell_Phone
    m_Fax_Phone = nFax_Phone
    m_Email_TX = nEmail_TX
    m_Web_TX = nWeb_TX
    m_Mfg_Type_CD = nMfg_Type_CD
    m_Name_TX = nName_TX
    m_Default_Terms_ID = nDefault_Terms_ID
    m_Address_ID = nAddress_ID
    m_Vendor_Account_TX = nVendor_Account_TX
    m_Accounting_Link_ID = nAccounting_Link_ID
    m_Last_Sync_DT = nLast_Sync_DT
    m_Import_Username_TX = nImport_Username_TX
    m_Import_Password_TX = nImport_Password_TX
    m_Import_Code_TX = nImport_Code_TX
    m_Default_PayTo_Vendor_ID = nDefault_PayTo_Vendor_ID
  End Sub

  ''' <summary>
  ''' Exposes the owning collection. Setting it only records the link that CancelEdit uses; it does
  ''' not add the row to that collection.
  ''' </summary>
  Public Property ParentList() As TabletVendorsCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As TabletVendorsCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Marks the current values as the accepted baseline by copying every field into its m_Org twin,
  ''' then calls the base AcceptChanges. Example: Vendor_Name_TX goes from "A" to "B" and
  ''' AcceptChanges runs; OriginalVendor_Name_TX then returns "B" instead of "A". The Old snapshot
  ''' and the edit flag are not touched here.
  ''' </summary>
  Public Overrides Sub AcceptChanges(  )
    m_OrgVendor_ID = m_Vendor_ID
    m_OrgVendor_Name_TX = m_Vendor_Name_TX
    m_OrgVendor_YN = m_Vendor_YN
    m_OrgMfg_YN = m_Mfg_YN
    m_OrgNotes_TX = m_Notes_TX
    m_OrgCreat_BY = m_Creat_BY
    m_OrgCreat_DT = m_Creat_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgActiv_YN = m_Activ_YN
    m_OrgAddress_TX = m_Address_TX
    m_OrgCity_TX = m_City_TX
    m_OrgState_TX = m_State_TX
    m_OrgZip_TX = m_Zip_TX
    m_OrgCountry_TX = m_Country_TX
    m_OrgRef_Address_CD = m_Ref_Address_CD
    m_OrgHome_Phone = m_Home_Phone
    m_OrgCell_Phone = m_Cell_Phone
    m_OrgFax_Phone = m_Fax_Phone
    m_OrgEmail_TX = m_Email_TX
    m_OrgWeb_TX = m_Web_TX
    m_OrgMfg_Type_CD = m_Mfg_Type_CD
    m_OrgName_TX = m_Name_TX
    m_OrgDefault_Terms_ID = m_Default_Terms_ID
    m_OrgAddress_ID = m_Address_ID
    m_OrgVendor_Account_TX = m_Vendor_Account_TX
    m_OrgAccounting_Link_ID = m_Accounting_Link_ID
    m_OrgLast_Sync_DT = m_Last_Sync_DT
    m_OrgImport_Username_TX = m_Import_Username_TX
    m_OrgImport_Password_TX = m_Import_Password_TX
    m_OrgImport_Code_TX = m_Import_Code_TX
    m_OrgDefault_PayTo_Vendor_ID = m_Default_PayTo_Vendor_ID
    ' The base call comes after all 32 columns are copied, so the Org fields are complete by the
    ' time it runs.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Opens an edit. The m_Editing guard means a second BeginEdit during an open edit does not
  ''' overwrite the snapshot. Example: name is "A", BeginEdit, set "B", BeginEdit, set "C", then
  ''' CancelEdit gives back "A", not "B".
  ''' </summary>
  Public Overrides Sub BeginEdit(  )
    If Not m_Editing Then
      m_OldVendor_ID = m_Vendor_ID
      m_OldVendor_Name_TX = m_Vendor_Name_TX
      m_OldVendor_YN = m_Vendor_YN
      m_OldMfg_YN = m_Mfg_YN
      m_OldNotes_TX = m_Notes_TX
      m_OldCreat_BY = m_Creat_BY
      m_OldCreat_DT = m_Creat_DT
      m_OldMod_BY = m_Mod_BY
      m_OldMod_DT = m_Mod_DT
      m_OldActiv_YN = m_Activ_YN
      m_OldAddress_TX = m_Address_TX
      m_OldCity_TX = m_City_TX
      m_OldState_TX = m_State_TX
      m_OldZip_TX = m_Zip_TX
      m_OldCountry_TX = m_Country_TX
      m_OldRef_Address_CD = m_Ref_Address_CD
      m_OldHome_Phone = m_Home_Phone
      m_OldCell_Phone = m_Cell_Phone
      m_OldFax_Phone = m_Fax_Phone
      m_OldEmail_TX = m_Email_TX
      m_OldWeb_TX = m_Web_TX
      m_OldMfg_Type_CD = m_Mfg_Type_CD
      m_OldName_TX = m_Name_TX
      m_OldDefault_Terms_ID = m_Default_Terms_ID
      m_OldAddress_ID = m_Address_ID
      m_OldVendor_Account_TX = m_Vendor_Account_TX
      m_OldAccounting_Link_ID = m_Accounting_Link_ID
      m_OldLast_Sync_DT = m_Last_Sync_DT
      m_OldImport_Username_TX = m_Import_Username_TX
      m_OldImport_Password_TX = m_Import_Password_TX
      m_OldImport_Code_TX = m_Import_Code_TX
      m_OldDefault_PayTo_Vendor_ID = m_Default_PayTo_Vendor_ID
    End If
    ' Set after the snapshot on every call, including repeated ones. The guard above therefore
    ' sees the state from before this call.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Rolls back an open edit by copying every m_Old field back into place. The assignments target
  ''' fields, not properties, so the restored values raise no change notifications. With no edit
  ''' open, the values are left as they are.
  ''' </summary>
  Public Overrides Sub CancelEdit(  )
    If m_Editing Then
      m_Vendor_ID = m_OldVendor_ID
      m_Vendor_Name_TX = m_OldVendor_Name_TX
      m_Vendor_YN = m_OldVendor_YN
      m_Mfg_YN = m_OldMfg_YN
      m_Notes_TX = m_OldNotes_TX
      m_Creat_BY = m_OldCreat_BY
      m_Creat_DT = m_OldCreat_DT
      m_Mod_BY = m_OldMod_BY
      m_Mod_DT = m_OldMod_DT
      m_Activ_YN = m_OldActiv_YN
      m_Address_TX = m_OldAddress_TX
      m_City_TX = m_OldCity_TX
      m_State_TX = m_OldState_TX
      m_Zip_TX = m_OldZip_TX
      m_Country_TX = m_OldCountry_TX
      m_Ref_Address_CD = m_OldRef_Address_CD
      m_Home_Phone = m_OldHome_Phone
      m_Cell_Phone = m_OldCell_Phone
      m_Fax_Phone = m_OldFax_Phone
      m_Email_TX = m_OldEmail_TX
      m_Web_TX = m_OldWeb_TX
      m_Mfg_Type_CD = m_OldMfg_Type_CD
      m_Name_TX = m_OldName_TX
      m_Default_Terms_ID = m_OldDefault_Terms_ID
      m_Address_ID = m_OldAddress_ID
      m_Vendor_Account_TX = m_OldVendor_Account_TX
      m_Accounting_Link_ID = m_OldAccounting_Link_ID
      m_Last_Sync_DT = m_OldLast_Sync_DT
      m_Import_Username_TX = m_OldImport_Username_TX
      m_Import_Password_TX = m_OldImport_Password_TX
      m_Import_Code_TX = m_OldImport_Code_TX
      m_Default_PayTo_Vendor_ID = m_OldDefault_PayTo_Vendor_ID
    End If
    ' This removal runs whether or not an edit was open, for any row still flagged as new that has
    ' a parent list. Both operands are plain reads, so And evaluating both sides has no side
    ' effect.
    If m_NewObject And (m_ParentList IsNot Nothing) Then
      m_ParentList.Remove(Me)
    End If
    ' Cleared last, so the next BeginEdit takes a fresh snapshot instead of keeping the old one.
    m_Editing = False
  End Sub

''' <summary>
''' Plain get and set with no change check and no notification, unlike the column properties that
''' follow.
''' </summary>
Public Property DtoGUID As System.Guid
  Get
    Return m_DtoGUID
  End Get
  Set(ByVal value As System.Guid)
   m_DtoGUID = value
  End Set
End Property
Public Property Vendor_ID() As Nullable(Of Decimal)
  Get
    ' Returns Nothing for an empty field, otherwise the same value wrapped again, so the result
    ' always matches the field.
    If Not m_Vendor_ID.HasValue Then
      Return Nothing
    Else
      Return CType(m_Vendor_ID.Value, Nullable(Of Decimal))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Decimal))
    ' A notification is raised in three cases: empty to a value, a value to empty, and one value
    ' to a different value. Setting the same value, or Nothing over Nothing, matches no branch and
    ' changes nothing. Example: field 7, set 7 gives no event; set 8 takes the third branch and
    ' notifies.
    If Value.HasValue And (Not m_Vendor_ID.HasValue) Then
      m_Vendor_ID = Value
      NotifyPropertyChanged("Vendor_ID")
    ElseIf m_Vendor_ID.HasValue And (Not Value.HasValue) Then
      m_Vendor_ID = Value
      NotifyPropertyChanged("Vendor_ID")
    ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
      m_Vendor_ID = Value
      NotifyPropertyChanged("Vendor_ID")
    End If
  End Set
End Property

Public Property Vendor_Name_TX() As String
  Get
    Return m_Vendor_Name_TX
  End Get
  Set(ByVal Value As String)
    ' Text setters test with String.IsNullOrEmpty, so Nothing and "" are one state. Setting ""
    ' over Nothing, or Nothing over "", matches no branch and the field keeps what it had. Going
    ' from empty to text, from text to empty, or between two different texts stores the value and
    ' notifies.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
      m_Vendor_Name_TX = Value
      NotifyPropertyChanged("Vendor_Name_TX")
    ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
      m_Vendor_Name_TX = Value
      NotifyPropertyChanged("Vendor_Name_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Vendor_Name_TX)) AndAlso Not Value.Equals(m_Vendor_Name_TX) Then
      m_Vendor_Name_TX = Value
      NotifyPropertyChanged("Vendor_Name_TX")
    End If
  End Set
End Property

Public Property Vendor_YN() As String
  Get
    Return m_Vendor_YN
  End Get
  Set(ByVal Value As String)
    ' Example: field "Y", set "N" takes the third branch and notifies. Setting "N" again matches
    ' nothing, and no event is raised.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_YN) Then
      m_Vendor_YN = Value
      NotifyPropertyChanged("Vendor_YN")
    ElseIf Not String.IsNullOrEmpty(m_Vendor_YN) And String.IsNullOrEmpty(Value) Then
      m_Vendor_YN = Value
      NotifyPropertyChanged("Vendor_YN")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Vendor_YN)) AndAlso Not Value.Equals(m_Vendor_YN) Then
      m_Vendor_YN = Value
      NotifyPropertyChanged("Vendor_YN")
    End If
  End Set
End Property

Public Property Mfg_YN() As String
  Get
    Return m_Mfg_YN
  End Get
  Set(ByVal Value As String)
    ' Example from empty: field Nothing, set "Y" takes the first branch. A later set of "" takes
    ' the second branch and leaves "" in the field, not Nothing.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_YN) Then
      m_Mfg_YN = Value
      NotifyPropertyChanged("Mfg_YN")
    ElseIf Not String.IsNullOrEmpty(m_Mfg_YN) And String.IsNullOrEmpty(Value) Then
      m_Mfg_YN = Value
      NotifyPropertyChanged("Mfg_YN")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Mfg_YN)) AndAlso Not Value.Equals(m_Mfg_YN) Then
      m_Mfg_YN = Value
      NotifyPropertyChanged("Mfg_YN")
    End If
  End Set
End Property

Public Property Notes_TX() As String
  Get
    Return m_Notes_TX
  End Get
  Set(ByVal Value As String)
    ' Whitespace is not treated as empty. A single space set over Nothing takes the first branch
    ' and is stored.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Notes_TX) Then
      m_Notes_TX = Value
      NotifyPropertyChanged("Notes_TX")
    ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(Value) Then
      m_Notes_TX = Value
      NotifyPropertyChanged("Notes_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Notes_TX)) AndAlso Not Value.Equals(m_Notes_TX) Then
      m_Notes_TX = Value
      NotifyPropertyChanged("Notes_TX")
    End If
  End Set
End Property

Public Property Creat_BY() As String
  Get
    Return m_Creat_BY
  End Get
  Set(ByVal Value As String)
    ' Nothing here keeps the creator fixed once it is set. Any differing text replaces it and
    ' notifies, exactly as for the other text columns.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
      m_Creat_BY = Value
      NotifyPropertyChanged("Creat_BY")
    ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
      m_Creat_BY = Value
      NotifyPropertyChanged("Creat_BY")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Creat_BY)) AndAlso Not Value.Equals(m_Creat_BY) Then
      m_Creat_BY = Value
      NotifyPropertyChanged("Creat_BY")
    End If
  End Set
End Property

Public Property Creat_DT() As Nullable(Of Date)
  Get
    If Not m_Creat_DT.HasValue Then
      Return Nothing
    Else
      Return CType(m_Creat_DT.Value, Nullable(Of Date))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Date))
    ' Date setters follow the same three-case rule as Vendor_ID. Reassigning the stored moment
    ' raises nothing, while a value one tick later takes the third branch.
    If Value.HasValue And (Not m_Creat_DT.HasValue) Then
      m_Creat_DT = Value
      NotifyPropertyChanged("Creat_DT")
    ElseIf m_Creat_DT.HasValue And (Not Value.HasValue) Then
      m_Creat_DT = Value
      NotifyPropertyChanged("Creat_DT")
    ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
      m_Creat_DT = Value
      NotifyPropertyChanged("Creat_DT")
    End If
  End Set
End Property

Public Property Mod_BY() As String
  Get
    Return m_Mod_BY
  End Get
  Set(ByVal Value As String)
    ' Mod_BY and Mod_DT are independent properties. Changing any other column does not update them
    ' here, so stamping a modification takes separate sets of both.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
      m_Mod_BY = Value
      NotifyPropertyChanged("Mod_BY")
    ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
      m_Mod_BY = Value
      NotifyPropertyChanged("Mod_BY")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Mod_BY)) AndAlso Not Value.Equals(m_Mod_BY) Then
      m_Mod_BY = Value
      NotifyPropertyChanged("Mod_BY")
    End If
  End Set
End Property

Public Property Mod_DT() As Nullable(Of Date)
  Get
    If Not m_Mod_DT.HasValue Then
      Return Nothing
    Else
      Return CType(m_Mod_DT.Value, Nullable(Of Date))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Date))
    If Value.HasValue And (Not m_Mod_DT.HasValue) Then
      m_Mod_DT = Value
      NotifyPropertyChanged("Mod_DT")
    ElseIf m_Mod_DT.HasValue And (Not Value.HasValue) Then
      m_Mod_DT = Value
      NotifyPropertyChanged("Mod_DT")
    ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
      m_Mod_DT = Value
      NotifyPropertyChanged("Mod_DT")
    End If
  End Set
End Property

Public Property Activ_YN() As String
  Get
    Return m_Activ_YN
  End Get
  Set(ByVal Value As String)
    ' Clearing this flag from "Y" to either "" or Nothing takes the second branch. The field then
    ' holds whichever empty form was passed.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
      m_Activ_YN = Value
      NotifyPropertyChanged("Activ_YN")
    ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
      m_Activ_YN = Value
      NotifyPropertyChanged("Activ_YN")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Activ_YN)) AndAlso Not Value.Equals(m_Activ_YN) Then
      m_Activ_YN = Value
      NotifyPropertyChanged("Activ_YN")
    End If
  End Set
End Property

Public Property Address_TX() As String
  Get
    Return m_Address_TX
  End Get
  Set(ByVal Value As String)
    ' Values are stored exactly as given, with no trimming or case folding in any setter. "x" and
    ' "x " are therefore different and count as a change.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_TX) Then
      m_Address_TX = Value
      NotifyPropertyChanged("Address_TX")
    ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(Value) Then
      m_Address_TX = Value
      NotifyPropertyChanged("Address_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Address_TX)) AndAlso Not Value.Equals(m_Address_TX) Then
      m_Address_TX = Value
      NotifyPropertyChanged("Address_TX")
    End If
  End Set
End Property

Public Property City_TX() As String
  Get
    Return m_City_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_City_TX) Then
      m_City_TX = Value
      NotifyPropertyChanged("City_TX")
    ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(Value) Then
      m_City_TX = Value
      NotifyPropertyChanged("City_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_City_TX)) AndAlso Not Value.Equals(m_City_TX) Then
      m_City_TX = Value
      NotifyPropertyChanged("City_TX")
    End If
  End Set
End Property

Public Property State_TX() As String
  Get
    Return m_State_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_State_TX) Then
      m_State_TX = Value
      NotifyPropertyChanged("State_TX")
    ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(Value) Then
      m_State_TX = Value
      NotifyPropertyChanged("State_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_State_TX)) AndAlso Not Value.Equals(m_State_TX) Then
      m_State_TX = Value
      NotifyPropertyChanged("State_TX")
    End If
  End Set
End Property

Public Property Zip_TX() As String
  Get
    Return m_Zip_TX
  End Get
  Set(ByVal Value As String)
    ' Held as text, so leading zeros survive: "01234" stays five characters.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Zip_TX) Then
      m_Zip_TX = Value
      NotifyPropertyChanged("Zip_TX")
    ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(Value) Then
      m_Zip_TX = Value
      NotifyPropertyChanged("Zip_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Zip_TX)) AndAlso Not Value.Equals(m_Zip_TX) Then
      m_Zip_TX = Value
      NotifyPropertyChanged("Zip_TX")
    End If
  End Set
End Property

Public Property Country_TX() As String
  Get
    Return m_Country_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Country_TX) Then
      m_Country_TX = Value
      NotifyPropertyChanged("Country_TX")
    ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(Value) Then
      m_Country_TX = Value
      NotifyPropertyChanged("Country_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Country_TX)) AndAlso Not Value.Equals(m_Country_TX) Then
      m_Country_TX = Value
      NotifyPropertyChanged("Country_TX")
    End If
  End Set
End Property

Public Property Ref_Address_CD() As String
  Get
    Return m_Ref_Address_CD
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
      m_Ref_Address_CD = Value
      NotifyPropertyChanged("Ref_Address_CD")
    ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(Value) Then
      m_Ref_Address_CD = Value
      NotifyPropertyChanged("Ref_Address_CD")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Ref_Address_CD)) AndAlso Not Value.Equals(m_Ref_Address_CD) Then
      m_Ref_Address_CD = Value
      NotifyPropertyChanged("Ref_Address_CD")
    End If
  End Set
End Property

Public Property Home_Phone() As String
  Get
    Return m_Home_Phone
  End Get
  Set(ByVal Value As String)
    ' Each phone column is a separate string with its own notification name. A change to one never
    ' marks another as changed.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Home_Phone) Then
      m_Home_Phone = Value
      NotifyPropertyChanged("Home_Phone")
    ElseIf Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(Value) Then
      m_Home_Phone = Value
      NotifyPropertyChanged("Home_Phone")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Home_Phone)) AndAlso Not Value.Equals(m_Home_Phone) Then
      m_Home_Phone = Value
      NotifyPropertyChanged("Home_Phone")
    End If
  End Set
End Property

Public Property Cell_Phone() As String
  Get
    Return m_Cell_Phone
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cell_Phone) Then
      m_Cell_Phone = Value
      NotifyPropertyChanged("Cell_Phone")
    ElseIf Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(Value) Then
      m_Cell_Phone = Value
      NotifyPropertyChanged("Cell_Phone")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Cell_Phone)) AndAlso Not Value.Equals(m_Cell_Phone) Then
      m_Cell_Phone = Value
      NotifyPropertyChanged("Cell_Phone")
    End If
  End Set
End Property

Public Property Fax_Phone() As String
  Get
    Return m_Fax_Phone
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fax_Phone) Then
      m_Fax_Phone = Value
      NotifyPropertyChanged("Fax_Phone")
    ElseIf Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(Value) Then
      m_Fax_Phone = Value
      NotifyPropertyChanged("Fax_Phone")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Fax_Phone)) AndAlso Not Value.Equals(m_Fax_Phone) Then
      m_Fax_Phone = Value
      NotifyPropertyChanged("Fax_Phone")
    End If
  End Set
End Property

Public Property Email_TX() As String
  Get
    Return m_Email_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Email_TX) Then
      m_Email_TX = Value
      NotifyPropertyChanged("Email_TX")
    ElseIf Not String.IsNullOrEmpty(m_Email_TX) And String.IsNullOrEmpty(Value) Then
      m_Email_TX = Value
      NotifyPropertyChanged("Email_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Email_TX)) AndAlso Not Value.Equals(m_Email_TX) Then
      m_Email_TX = Value
      NotifyPropertyChanged("Email_TX")
    End If
  End Set
End Property

Public Property Web_TX() As String
  Get
    Return m_Web_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_TX) Then
      m_Web_TX = Value
      NotifyPropertyChanged("Web_TX")
    ElseIf Not String.IsNullOrEmpty(m_Web_TX) And String.IsNullOrEmpty(Value) Then
      m_Web_TX = Value
      NotifyPropertyChanged("Web_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Web_TX)) AndAlso Not Value.Equals(m_Web_TX) Then
      m_Web_TX = Value
      NotifyPropertyChanged("Web_TX")
    End If
  End Set
End Property

Public Property Mfg_Type_CD() As Nullable(Of Decimal)
  Get
    If Not m_Mfg_Type_CD.HasValue Then
      Return Nothing
    Else
      Return CType(m_Mfg_Type_CD.Value, Nullable(Of Decimal))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Decimal))
    ' Same three-case rule as Vendor_ID. Nothing to 2 notifies, 2 to Nothing notifies, 2 to 3
    ' notifies, and 2 to 2 is silent.
    If Value.HasValue And (Not m_Mfg_Type_CD.HasValue) Then
      m_Mfg_Type_CD = Value
      NotifyPropertyChanged("Mfg_Type_CD")
    ElseIf m_Mfg_Type_CD.HasValue And (Not Value.HasValue) Then
      m_Mfg_Type_CD = Value
      NotifyPropertyChanged("Mfg_Type_CD")
    ElseIf Value.HasValue AndAlso m_Mfg_Type_CD.HasValue AndAlso Not Value.Equals(m_Mfg_Type_CD) Then
      m_Mfg_Type_CD = Value
      NotifyPropertyChanged("Mfg_Type_CD")
    End If
  End Set
End Property

Public Property Name_TX() As String
  Get
    Return m_Name_TX
  End Get
  Set(ByVal Value As String)
    ' Kept apart from Vendor_Name_TX. Neither setter reads or writes the other's field.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
      m_Name_TX = Value
      NotifyPropertyChanged("Name_TX")
    ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
      m_Name_TX = Value
      NotifyPropertyChanged("Name_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Name_TX)) AndAlso Not Value.Equals(m_Name_TX) Then
      m_Name_TX = Value
      NotifyPropertyChanged("Name_TX")
    End If
  End Set
End Property

Public Property Default_Terms_ID() As Nullable(Of Decimal)
  Get
    If Not m_Default_Terms_ID.HasValue Then
      Return Nothing
    Else
      Return CType(m_Default_Terms_ID.Value, Nullable(Of Decimal))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Decimal))
    If Value.HasValue And (Not m_Default_Terms_ID.HasValue) Then
      m_Default_Terms_ID = Value
      NotifyPropertyChanged("Default_Terms_ID")
    ElseIf m_Default_Terms_ID.HasValue And (Not Value.HasValue) Then
      m_Default_Terms_ID = Value
      NotifyPropertyChanged("Default_Terms_ID")
    ElseIf Value.HasValue AndAlso m_Default_Terms_ID.HasValue AndAlso Not Value.Equals(m_Default_Terms_ID) Then
      m_Default_Terms_ID = Value
      NotifyPropertyChanged("Default_Terms_ID")
    End If
  End Set
End Property

Public Property Address_ID() As Nullable(Of Decimal)
  Get
    If Not m_Address_ID.HasValue Then
      Return Nothing
    Else
      Return CType(m_Address_ID.Value, Nullable(Of Decimal))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Decimal))
    ' Changing Address_ID does not touch Address_TX, City_TX or the other address text columns;
    ' each one is set on its own.
    If Value.HasValue And (Not m_Address_ID.HasValue) Then
      m_Address_ID = Value
      NotifyPropertyChanged("Address_ID")
    ElseIf m_Address_ID.HasValue And (Not Value.HasValue) Then
      m_Address_ID = Value
      NotifyPropertyChanged("Address_ID")
    ElseIf Value.HasValue AndAlso m_Address_ID.HasValue AndAlso Not Value.Equals(m_Address_ID) Then
      m_Address_ID = Value
      NotifyPropertyChanged("Address_ID")
    End If
  End Set
End Property

Public Property Vendor_Account_TX() As String
  Get
    Return m_Vendor_Account_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Account_TX) Then
      m_Vendor_Account_TX = Value
      NotifyPropertyChanged("Vendor_Account_TX")
    ElseIf Not String.IsNullOrEmpty(m_Vendor_Account_TX) And String.IsNullOrEmpty(Value) Then
      m_Vendor_Account_TX = Value
      NotifyPropertyChanged("Vendor_Account_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Vendor_Account_TX)) AndAlso Not Value.Equals(m_Vendor_Account_TX) Then
      m_Vendor_Account_TX = Value
      NotifyPropertyChanged("Vendor_Account_TX")
    End If
  End Set
End Property

Public Property Accounting_Link_ID() As String
  Get
    Return m_Accounting_Link_ID
  End Get
  Set(ByVal Value As String)
    ' Held as a String, unlike the Decimal ID columns. It therefore goes through the text rule,
    ' where "" and Nothing match.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
      m_Accounting_Link_ID = Value
      NotifyPropertyChanged("Accounting_Link_ID")
    ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
      m_Accounting_Link_ID = Value
      NotifyPropertyChanged("Accounting_Link_ID")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Accounting_Link_ID)) AndAlso Not Value.Equals(m_Accounting_Link_ID) Then
      m_Accounting_Link_ID = Value
      NotifyPropertyChanged("Accounting_Link_ID")
    End If
  End Set
End Property

Public Property Last_Sync_DT() As Nullable(Of Date)
  Get
    If Not m_Last_Sync_DT.HasValue Then
      Return Nothing
    Else
      Return CType(m_Last_Sync_DT.Value, Nullable(Of Date))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Date))
    ' Clearing it to Nothing from a stored value takes the second branch and notifies. The getter
    ' then returns Nothing.
    If Value.HasValue And (Not m_Last_Sync_DT.HasValue) Then
      m_Last_Sync_DT = Value
      NotifyPropertyChanged("Last_Sync_DT")
    ElseIf m_Last_Sync_DT.HasValue And (Not Value.HasValue) Then
      m_Last_Sync_DT = Value
      NotifyPropertyChanged("Last_Sync_DT")
    ElseIf Value.HasValue AndAlso m_Last_Sync_DT.HasValue AndAlso Not Value.Equals(m_Last_Sync_DT) Then
      m_Last_Sync_DT = Value
      NotifyPropertyChanged("Last_Sync_DT")
    End If
  End Set
End Property

Public Property Import_Username_TX() As String
  Get
    Return m_Import_Username_TX
  End Get
  Set(ByVal Value As String)
    ' The three import text columns follow the text rule. They are copied as they stand into the
    ' dto, the clone and both snapshots, like every other column.
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Import_Username_TX) Then
      m_Import_Username_TX = Value
      NotifyPropertyChanged("Import_Username_TX")
    ElseIf Not String.IsNullOrEmpty(m_Import_Username_TX) And String.IsNullOrEmpty(Value) Then
      m_Import_Username_TX = Value
      NotifyPropertyChanged("Import_Username_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Import_Username_TX)) AndAlso Not Value.Equals(m_Import_Username_TX) Then
      m_Import_Username_TX = Value
      NotifyPropertyChanged("Import_Username_TX")
    End If
  End Set
End Property

Public Property Import_Password_TX() As String
  Get
    Return m_Import_Password_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Import_Password_TX) Then
      m_Import_Password_TX = Value
      NotifyPropertyChanged("Import_Password_TX")
    ElseIf Not String.IsNullOrEmpty(m_Import_Password_TX) And String.IsNullOrEmpty(Value) Then
      m_Import_Password_TX = Value
      NotifyPropertyChanged("Import_Password_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Import_Password_TX)) AndAlso Not Value.Equals(m_Import_Password_TX) Then
      m_Import_Password_TX = Value
      NotifyPropertyChanged("Import_Password_TX")
    End If
  End Set
End Property

Public Property Import_Code_TX() As String
  Get
    Return m_Import_Code_TX
  End Get
  Set(ByVal Value As String)
    If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Import_Code_TX) Then
      m_Import_Code_TX = Value
      NotifyPropertyChanged("Import_Code_TX")
    ElseIf Not String.IsNullOrEmpty(m_Import_Code_TX) And String.IsNullOrEmpty(Value) Then
      m_Import_Code_TX = Value
      NotifyPropertyChanged("Import_Code_TX")
    ElseIf Not (String.IsNullOrEmpty(Value)) AndAlso Not (String.IsNullOrEmpty(m_Import_Code_TX)) AndAlso Not Value.Equals(m_Import_Code_TX) Then
      m_Import_Code_TX = Value
      NotifyPropertyChanged("Import_Code_TX")
    End If
  End Set
End Property

Public Property Default_PayTo_Vendor_ID() As Nullable(Of Decimal)
  Get
    If Not m_Default_PayTo_Vendor_ID.HasValue Then
      Return Nothing
    Else
      Return CType(m_Default_PayTo_Vendor_ID.Value, Nullable(Of Decimal))
    End If
  End Get
  Set(ByVal Value As Nullable(Of Decimal))
    ' Holds another vendor's ID as a plain number under the same three-case rule. The setter does
    ' not compare it with Vendor_ID.
    If Value.HasValue And (Not m_Default_PayTo_Vendor_ID.HasValue) Then
      m_Default_PayTo_Vendor_ID = Value
      NotifyPropertyChanged("Default_PayTo_Vendor_ID")
    ElseIf m_Default_PayTo_Vendor_ID.HasValue And (Not Value.HasValue) Then
      m_Default_PayTo_Vendor_ID = Value
      NotifyPropertyChanged("Default_PayTo_Vendor_ID")
    ElseIf Value.HasValue AndAlso m_Default_PayTo_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Default_PayTo_Vendor_ID) Then
      m_Default_PayTo_Vendor_ID = Value
      NotifyPropertyChanged("Default_PayTo_Vendor_ID")
    End If
  End Set
End Property


''' <summary>
''' Returns the value captured by the last AcceptChanges. Edits made since then do not show here,
''' including edits that CancelEdit later undid.
''' </summary>
Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
  Get
    Return m_OrgVendor_ID
  End Get
End Property

Public ReadOnly Property OriginalVendor_Name_TX() As String
  Get
    Return m_OrgVendor_Name_TX
  End Get
End Property

Public ReadOnly Property OriginalVendor_YN() As String
  Get
    Return m_OrgVendor_YN
  End Get
End Property

Public ReadOnly Property OriginalMfg_YN() As String
  Get
    Return m_OrgMfg_YN
  End Get
End Property

Public ReadOnly Property OriginalNotes_TX() As String
  Get
    Return m_OrgNotes_TX
  End Get
End Property

Public ReadOnly Property OriginalCreat_BY() As String
  Get
    Return m_OrgCreat_BY
  End Get
End Property

Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
  Get
    Return m_OrgCreat_DT
  End Get
End Property

Public ReadOnly Property OriginalMod_BY() As String
  Get
    Return m_OrgMod_BY
  End Get
End Property

Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
  Get
    Return m_OrgMod_DT
  End Get
End Property

Public ReadOnly Property OriginalActiv_YN() As String
  Get
    Return m_OrgActiv_YN
  End Get
End Property

Public ReadOnly Property OriginalAddress_TX() As String
  Get
    Return m_OrgAddress_TX
  End Get
End Property

Public ReadOnly Property OriginalCity_TX() As String
  Get
    Return m_OrgCity_TX
  End Get
End Property

Public ReadOnly Property OriginalState_TX() As String
  Get
    Return m_OrgState_TX
  End Get
End Property

Public ReadOnly Property OriginalZip_TX() As String
  Get
    Return m_OrgZip_TX
  End Get
End Property

Public ReadOnly Property OriginalCountry_TX() As String
  Get
    Return m_OrgCountry_TX
  End Get
End Property

Public ReadOnly Property OriginalRef_Address_CD() As String
  Get
    Return m_OrgRef_Address_CD
  End Get
End Property

''' <summary>
''' Example: load a dto with Accept True, then set Home_Phone; this still returns the loaded text
''' until AcceptChanges runs again.
''' </summary>
Public ReadOnly Property OriginalHome_Phone() As String
  Get
    Return m_OrgHome_Phone
  End Get
End Property

Public ReadOnly Property OriginalCell_Phone() As String
  Get
    Return m_OrgCell_Phone
  End Get
End Property

Public ReadOnly Property OriginalFax_Phone() As String
  Get
    Return m_OrgFax_Phone
  End Get
End Property

Public ReadOnly Property OriginalEmail_TX() As String
  Get
    Return m_OrgEmail_TX
  End Get
End Property

Public ReadOnly Property OriginalWeb_TX() As String
  Get
    Return m_OrgWeb_TX
  End Get
End Property

Public ReadOnly Property OriginalMfg_Type_CD() As Nullable(Of Decimal)
  Get
    Return m_OrgMfg_Type_CD
  End Get
End Property

Public ReadOnly Property OriginalName_TX() As String
  Get
    Return m_OrgName_TX
  End Get
End Property

Public ReadOnly Property OriginalDefault_Terms_ID() As Nullable(Of Decimal)
  Get
    Return m_OrgDefault_Terms_ID
  End Get
End Property

Public ReadOnly Property OriginalAddress_ID() As Nullable(Of Decimal)
  Get
    Return m_OrgAddress_ID
  End Get
End Property

Public ReadOnly Property OriginalVendor_Account_TX() As String
  Get
    Return m_OrgVendor_Account_TX
  End Get
End Property

Public ReadOnly Property OriginalAccounting_Link_ID() As String
  Get
    Return m_OrgAccounting_Link_ID
  End Get
End Property

Public ReadOnly Property OriginalLast_Sync_DT() As Nullable(Of Date)
  Get
    Return m_OrgLast_Sync_DT
  End Get
End Property

Public ReadOnly Property OriginalImport_Username_TX() As String
  Get
    Return m_OrgImport_Username_TX
  End Get
End Property

Public ReadOnly Property OriginalImport_Password_TX() As String
  Get
    Return m_OrgImport_Password_TX
  End Get
End Property

Public ReadOnly Property OriginalImport_Code_TX() As String
  Get
    Return m_OrgImport_Code_TX
  End Get
End Property

''' <summary>
''' Like every Original* accessor, this reads its m_Org field directly, without the HasValue unwrap
''' used by the current-value getters.
''' </summary>
Public ReadOnly Property OriginalDefault_PayTo_Vendor_ID() As Nullable(Of Decimal)
  Get
    Return m_OrgDefault_PayTo_Vendor_ID
  End Get
End Property

''' <summary>
''' Key exposed through the base type. Boxing a Nullable(Of Decimal) with no value yields Nothing,
''' so a row without a Vendor_ID reports Nothing, and one with a Vendor_ID reports the boxed
''' Decimal.
''' </summary>
Public Overrides ReadOnly Property PkId() As Object
    Get
        Return Vendor_ID
    End Get
  End Property

  ''' <summary>
  ''' Loads and accepts in one step, so the loaded values also become the Original* values.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoTabletVendors)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Copies a dto into this row through the property setters, so the change rules apply. A dto text
  ''' of "" does not replace a held Nothing, and a column equal to the held value raises no event.
  ''' StartDataLoad and EndDataLoad bracket the column copy. With Accept False the Org fields keep
  ''' their earlier values, so the Original* properties still show the baseline from before this
  ''' load.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoTabletVendors, ByVal Accept As Boolean)
    StartDataLoad()
    ' Keeps a reference to the source dto until GetDto replaces it.
    m_Dto = dto
' The dto is dereferenced here first, so a Nothing dto throws after StartDataLoad has run and
' before EndDataLoad. DtoGUID and IsDeleted are copied before any column.
DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Vendor_ID = dto.Vendor_ID
    Vendor_Name_TX = dto.Vendor_Name_TX
    Vendor_YN = dto.Vendor_YN
    Mfg_YN = dto.Mfg_YN
    Notes_TX = dto.Notes_TX
    Creat_BY = dto.Creat_BY
    Creat_DT = dto.Creat_DT
    Mod_BY = dto.Mod_BY
    Mod_DT = dto.Mod_DT
    Activ_YN = dto.Activ_YN
    Address_TX = dto.Address_TX
    City_TX = dto.City_TX
    State_TX = dto.State_TX
    Zip_TX = dto.Zip_TX
    Country_TX = dto.Country_TX
    Ref_Address_CD = dto.Ref_Address_CD
    Home_Phone = dto.Home_Phone
    Cell_Phone = dto.Cell_Phone
    Fax_Phone = dto.Fax_Phone
    Email_TX = dto.Email_TX
    Web_TX = dto.Web_TX
    Mfg_Type_CD = dto.Mfg_Type_CD
    Name_TX = dto.Name_TX
    Default_Terms_ID = dto.Default_Terms_ID
    Address_ID = dto.Address_ID
    Vendor_Account_TX = dto.Vendor_Account_TX
    Accounting_Link_ID = dto.Accounting_Link_ID
    Last_Sync_DT = dto.Last_Sync_DT
    Import_Username_TX = dto.Import_Username_TX
    Import_Password_TX = dto.Import_Password_TX
    Import_Code_TX = dto.Import_Code_TX
    Default_PayTo_Vendor_ID = dto.Default_PayTo_Vendor_ID
    EndDataLoad()
    If Accept Then
      ' Accepting comes after EndDataLoad, once every column has been assigned, so the m_Org
      ' fields receive the full loaded set.
      AcceptChanges()
    End If
    ' Child dtos are loaded last, after this row's own columns and the optional accept.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new dto from the current property values and stores it in m_Dto. Dtos returned by
  ''' earlier calls are not updated afterwards.
  ''' </summary>
  Public Function GetDto() As dtoTabletVendors
    m_Dto = New dtoTabletVendors()
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' At most one state flag is set. An inserted row gets IsInserted and never HasChanges, even if
    ' it was edited after insert. Otherwise HasChanges is set only when true, and a row with no
    ' changes leaves both at their dto defaults. IsDeleted is copied separately above, so it can
    ' travel alongside either flag.
    If IsInserted Then m_Dto.IsInserted = True Else If HasChanges Then m_Dto.HasChanges = True
    m_Dto.Vendor_ID = Vendor_ID
    m_Dto.Vendor_Name_TX = Vendor_Name_TX
    m_Dto.Vendor_YN = Vendor_YN
    m_Dto.Mfg_YN = Mfg_YN
    m_Dto.Notes_TX = Notes_TX
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Address_TX = Address_TX
    m_Dto.City_TX = City_TX
    m_Dto.State_TX = State_TX
    m_Dto.Zip_TX = Zip_TX
    m_Dto.Country_TX = Country_TX
    m_Dto.Ref_Address_CD = Ref_Address_CD
    m_Dto.Home_Phone = Home_Phone
    m_Dto.Cell_Phone = Cell_Phone
    m_Dto.Fax_Phone = Fax_Phone
    m_Dto.Email_TX = Email_TX
    m_Dto.Web_TX = Web_TX
    m_Dto.Mfg_Type_CD = Mfg_Type_CD
    m_Dto.Name_TX = Name_TX
    m_Dto.Default_Terms_ID = Default_Terms_ID
    m_Dto.Address_ID = Address_ID
    m_Dto.Vendor_Account_TX = Vendor_Account_TX
    m_Dto.Accounting_Link_ID = Accounting_Link_ID
    m_Dto.Last_Sync_DT = Last_Sync_DT
    m_Dto.Import_Username_TX = Import_Username_TX
    m_Dto.Import_Password_TX = Import_Password_TX
    m_Dto.Import_Code_TX = Import_Code_TX
    m_Dto.Default_PayTo_Vendor_ID = Default_PayTo_Vendor_ID
    ' Runs with m_Dto already replaced and filled with this row's columns.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Returns a new row made by the parameterless constructor and filled through the property
  ''' setters. Each value that differs from what LoadNew left raises a change notification on the
  ''' clone. Only the 32 columns are copied; DtoGUID, ParentList, IsDeleted and both snapshots are
  ''' not. A column holding "" is copied only when the new row's field was non-empty after LoadNew;
  ''' otherwise the clone keeps its own empty value.
  ''' </summary>
  Public Function GetClone() As TabletVendors
    Return New TabletVendors With {
      .Vendor_ID = Vendor_ID, _
      .Vendor_Name_TX = Vendor_Name_TX, _
      .Vendor_YN = Vendor_YN, _
      .Mfg_YN = Mfg_YN, _
      .Notes_TX = Notes_TX, _
      .Creat_BY = Creat_BY, _
      .Creat_DT = Creat_DT, _
      .Mod_BY = Mod_BY, _
      .Mod_DT = Mod_DT, _
      .Activ_YN = Activ_YN, _
      .Address_TX = Address_TX, _
      .City_TX = City_TX, _
      .State_TX = State_TX, _
      .Zip_TX = Zip_TX, _
      .Country_TX = Country_TX, _
      .Ref_Address_CD = Ref_Address_CD, _
      .Home_Phone = Home_Phone, _
      .Cell_Phone = Cell_Phone, _
      .Fax_Phone = Fax_Phone, _
      .Email_TX = Email_TX, _
      .Web_TX = Web_TX, _
      .Mfg_Type_CD = Mfg_Type_CD, _
      .Name_TX = Name_TX, _
      .Default_Terms_ID = Default_Terms_ID, _
      .Address_ID = Address_ID, _
      .Vendor_Account_TX = Vendor_Account_TX, _
      .Accounting_Link_ID = Accounting_Link_ID, _
      .Last_Sync_DT = Last_Sync_DT, _
      .Import_Username_TX = Import_Username_TX, _
      .Import_Password_TX = Import_Password_TX, _
      .Import_Code_TX = Import_Code_TX, _
      .Default_PayTo_Vendor_ID = Default_PayTo_Vendor_ID}
  End Function


End Class
