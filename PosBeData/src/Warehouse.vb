' Holds one warehouse record as a bindable business object that keeps three copies of every
' column: the current values, a snapshot taken by BeginEdit so that CancelEdit can roll back, and
' a snapshot taken by AcceptChanges that the Original properties expose. Server data arrives
' through LoadDataFromDto, which writes through the property setters between StartDataLoad and
' EndDataLoad, then by default calls AcceptChanges and loads child DTOs. GetDto goes the other way
' and builds a fresh dtoWarehouse flagged as inserted or changed. GetClone copies the current
' values into a new object with a new DtoGUID. Every column setter stores a value and calls
' NotifyPropertyChanged only when it differs from the stored one, and Nothing and empty strings
' count as the same value.
Imports GalriVik
Imports PosCommon
Imports System.Collections.ObjectModel

Partial Public Class Warehouse
  Inherits BaseBizDataObject

  ' DTO object holds data coming from and to be sent to the server
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Last DTO this object was loaded from or built into. LoadDataFromDto stores the incoming one,
  ''' and each GetDto call replaces it with a new instance before GetChildDtos runs.
  ''' </summary>
  Private m_Dto As dtoWarehouse

  '- property and private variables for "Warehouse_ID"',
  Private m_Warehouse_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Name_TX"',
  Private m_Warehouse_Name_TX As String
  '- property and private variables for "Warehouse_Address_ID"',
  Private m_Warehouse_Address_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Phone_ID"',
  Private m_Warehouse_Phone_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Fax_ID"',
  Private m_Warehouse_Fax_ID As Nullable(Of Decimal)
  '- property and private variables for "Directions_TX"',
  Private m_Directions_TX As String
  '- property and private variables for "Notes_TX"',
  Private m_Notes_TX As String
  '- property and private variables for "Creat_DT"',
  Private m_Creat_DT As Nullable(Of Date)
  '- property and private variables for "Creat_BY"',
  Private m_Creat_BY As String
  '- property and private variables for "Mod_DT"',
  Private m_Mod_DT As Nullable(Of Date)
  '- property and private variables for "Mod_BY"',
  Private m_Mod_BY As String
  '- property and private variables for "Activ_YN"',
  Private m_Activ_YN As String
  '- property and private variables for "Address_TX"',
  Private m_Address_TX As String
  '- property and private variables for "City_TX"',
  Private m_City_TX As String
  '- property and private variables for "State_TX"',
  Private m_State_TX As String
  '- property and private variables for "Zip_TX"',
  Private m_Zip_TX As String
  '- property and private variables for "Country_TX"',
  Private m_Country_TX As String
  '- property and private variables for "Phone_TX"',
  Private m_Phone_TX As String
  '- property and private variables for "Fax"',
  Private m_Fax As String
  '- property and private variables for "Default_Warehouse_Location_ID"',
  Private m_Default_Warehouse_Location_ID As Nullable(Of Decimal)
  '- property and private variables for "Accounting_Dept_ID"',
  Private m_Accounting_Dept_ID As Nullable(Of Decimal)
  '- property and private variables for "Account_Set_ID"',
  Private m_Account_Set_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Mailing_Name_TX"',
  Private m_Warehouse_Mailing_Name_TX As String
  '- property and private variables for "Web_Location_ID"',
  Private m_Web_Location_ID As String

  '- property and private variables for "Warehouse_ID"',
  Private m_OldWarehouse_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Name_TX"',
  Private m_OldWarehouse_Name_TX As String
  '- property and private variables for "Warehouse_Address_ID"',
  Private m_OldWarehouse_Address_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Phone_ID"',
  Private m_OldWarehouse_Phone_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Fax_ID"',
  Private m_OldWarehouse_Fax_ID As Nullable(Of Decimal)
  '- property and private variables for "Directions_TX"',
  Private m_OldDirections_TX As String
  '- property and private variables for "Notes_TX"',
  Private m_OldNotes_TX As String
  '- property and private variables for "Creat_DT"',
  Private m_OldCreat_DT As Nullable(Of Date)
  '- property and private variables for "Creat_BY"',
  Private m_OldCreat_BY As String
  '- property and private variables for "Mod_DT"',
  Private m_OldMod_DT As Nullable(Of Date)
  '- property and private variables for "Mod_BY"',
  Private m_OldMod_BY As String
  '- property and private variables for "Activ_YN"',
  Private m_OldActiv_YN As String
  '- property and private variables for "Address_TX"',
  Private m_OldAddress_TX As String
  '- property and private variables for "City_TX"',
  Private m_OldCity_TX As String
  '- property and private variables for "State_TX"',
  Private m_OldState_TX As String
  '- property and private variables for "Zip_TX"',
  Private m_OldZip_TX As String
  '- property and private variables for "Country_TX"',
  Private m_OldCountry_TX As String
  '- property and private variables for "Phone_TX"',
  Private m_OldPhone_TX As String
  '- property and private variables for "Fax"',
  Private m_OldFax As String
  '- property and private variables for "Default_Warehouse_Location_ID"',
  Private m_OldDefault_Warehouse_Location_ID As Nullable(Of Decimal)
  '- property and private variables for "Accounting_Dept_ID"',
  Private m_OldAccounting_Dept_ID As Nullable(Of Decimal)
  '- property and private variables for "Account_Set_ID"',
  Private m_OldAccount_Set_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Mailing_Name_TX"',
  Private m_OldWarehouse_Mailing_Name_TX As String
  '- property and private variables for "Web_Location_ID"',
  Private m_OldWeb_Location_ID As String

  '- property and private variables for "Warehouse_ID"',
  Private m_OrgWarehouse_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Name_TX"',
  Private m_OrgWarehouse_Name_TX As String
  '- property and private variables for "Warehouse_Address_ID"',
  Private m_OrgWarehouse_Address_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Phone_ID"',
  Private m_OrgWarehouse_Phone_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Fax_ID"',
  Private m_OrgWarehouse_Fax_ID As Nullable(Of Decimal)
  '- property and private variables for "Directions_TX"',
  Private m_OrgDirections_TX As String
  '- property and private variables for "Notes_TX"',
  Private m_OrgNotes_TX As String
  '- property and private variables for "Creat_DT"',
  Private m_OrgCreat_DT As Nullable(Of Date)
  '- property and private variables for "Creat_BY"',
  Private m_OrgCreat_BY As String
  '- property and private variables for "Mod_DT"',
  Private m_OrgMod_DT As Nullable(Of Date)
  '- property and private variables for "Mod_BY"',
  Private m_OrgMod_BY As String
  '- property and private variables for "Activ_YN"',
  Private m_OrgActiv_YN As String
  '- property and private variables for "Address_TX"',
  Private m_OrgAddress_TX As String
  '- property and private variables for "City_TX"',
  Private m_OrgCity_TX As String
  '- property and private variables for "State_TX"',
  Private m_OrgState_TX As String
  '- property and private variables for "Zip_TX"',
  Private m_OrgZip_TX As String
  '- property and private variables for "Country_TX"',
  Private m_OrgCountry_TX As String
  '- property and private variables for "Phone_TX"',
  Private m_OrgPhone_TX As String
  '- property and private variables for "Fax"',
  Private m_OrgFax As String
  '- property and private variables for "Default_Warehouse_Location_ID"',
  Private m_OrgDefault_Warehouse_Location_ID As Nullable(Of Decimal)
  '- property and private variables for "Accounting_Dept_ID"',
  Private m_OrgAccounting_Dept_ID As Nullable(Of Decimal)
  '- property and private variables for "Account_Set_ID"',
  Private m_OrgAccount_Set_ID As Nullable(Of Decimal)
  '- property and private variables for "Warehouse_Mailing_Name_TX"',
  Private m_OrgWarehouse_Mailing_Name_TX As String
  '- property and private variables for "Web_Location_ID"',
  Private m_OrgWeb_Location_ID As String

  ' used if part of a collection
  Friend m_ParentList As WarehouseCollection

  ''' <summary>
  ''' Sets the starting values for a new warehouse. Only Activ_YN gets a value here, and it goes
  ''' through the property setter, so NotifyPropertyChanged is called when the previous value was
  ''' empty or different.
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    ' Assigning "Y" when "Y" is already stored changes nothing and makes no notification call.
    Activ_YN = "Y"

  End Sub

  ''' <summary>
  ''' Builds an empty warehouse and leaves setup to LoadNew in the base class. GetClone uses this
  ''' constructor to create its target.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Fills every current field straight from the arguments and bypasses the setters. As a result,
  ''' no NotifyPropertyChanged calls are made, and an empty string is stored exactly as passed
  ''' instead of being matched against Nothing. This constructor itself calls neither LoadNew nor
  ''' AcceptChanges, and it does not assign DtoGUID.
  ''' </summary>
  Public Sub New(ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nWarehouse_Address_ID As Nullable(Of Decimal), ByVal nWarehouse_Phone_ID As Nullable(Of Decimal), ByVal nWarehouse_Fax_ID As Nullable(Of Decimal), ByVal nDirections_TX As String, ByVal nNotes_TX As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nState_TX As String, ByVal nZip_TX As String, ByVal nCountry_TX As String, ByVal nPhone_TX As String, ByVal nFax As String, ByVal nDefault_Warehouse_Location_ID As Nullable(Of Decimal), ByVal nAccounting_Dept_ID As Nullable(Of Decimal), ByVal nAccount_Set_ID As Nullable(Of Decimal), ByVal nWarehouse_Mailing_Name_TX As String, ByVal nWeb_Location_ID As String)
    ' Warehouse_ID is also what PkId returns, so the key is available as soon as construction
    ' ends.
    m_Warehouse_ID = nWarehouse_ID
    m_Warehouse_Name_TX = nWarehouse_Name_TX
    m_Warehouse_Address_ID = nWarehouse_Address_ID
    m_Warehouse_Phone_ID = nWarehouse_Phone_ID
    m_Warehouse_Fax_ID = nWarehouse_Fax_ID
    m_Directions_TX = nDirections_TX
    m_Notes_TX = nNotes_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    ' On this path Activ_YN comes from the caller, and the "Y" default from LoadDefaults is not
    ' applied.
    m_Activ_YN = nActiv_YN
    m_Address_TX = nAddress_TX
    m_City_TX = nCity_TX
    m_State_TX = nState_TX
    m_Zip_TX = nZip_TX
    m_Country_TX = nCountry_TX
    m_Phone_TX = nPhone_TX
    m_Fax = nFax
    m_Default_Warehouse_Location_ID = nDefault_Warehouse_Location_ID
    m_Accounting_Dept_ID = nAccounting_Dept_ID
    m_Account_Set_ID = nAccount_Set_ID
    m_Warehouse_Mailing_Name_TX = nWarehouse_Mailing_Name_TX
    m_Web_Location_ID = nWeb_Location_ID
  End Sub

  ''' <summary>
  ''' Collection this object belongs to. CancelEdit uses it to remove an uncommitted new object.
  ''' Setting it only stores the reference; it does not add this object to any list or remove it
  ''' from one.
  ''' </summary>
  Public Property ParentList As WarehouseCollection
    Get
      Return m_ParentList
    End Get
    Set(value As WarehouseCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Commits the current values as the new baseline. Each field is copied into its Org counterpart,
  ''' which the Original properties read, and then the base class runs its own AcceptChanges.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgWarehouse_ID = m_Warehouse_ID
    m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
    m_OrgWarehouse_Address_ID = m_Warehouse_Address_ID
    m_OrgWarehouse_Phone_ID = m_Warehouse_Phone_ID
    m_OrgWarehouse_Fax_ID = m_Warehouse_Fax_ID
    m_OrgDirections_TX = m_Directions_TX
    m_OrgNotes_TX = m_Notes_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgAddress_TX = m_Address_TX
    m_OrgCity_TX = m_City_TX
    m_OrgState_TX = m_State_TX
    m_OrgZip_TX = m_Zip_TX
    m_OrgCountry_TX = m_Country_TX
    m_OrgPhone_TX = m_Phone_TX
    m_OrgFax = m_Fax
    m_OrgDefault_Warehouse_Location_ID = m_Default_Warehouse_Location_ID
    m_OrgAccounting_Dept_ID = m_Accounting_Dept_ID
    m_OrgAccount_Set_ID = m_Account_Set_ID
    m_OrgWarehouse_Mailing_Name_TX = m_Warehouse_Mailing_Name_TX
    m_OrgWeb_Location_ID = m_Web_Location_ID
    ' Runs after the snapshot, so the baseline is already updated when the base step runs. A new
    ' column needs its Org copy added above this call.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Starts an edit by saving the current values into the Old fields for CancelEdit. The snapshot
  ''' is taken only when no edit is pending, so repeated BeginEdit calls keep the values from before
  ''' the first call.
  ''' </summary>
  Overrides Sub BeginEdit()
    ' Example: Warehouse_Name_TX is "North", BeginEdit runs, the name is set to "South", BeginEdit
    ' runs again, then CancelEdit runs. The name returns to "North" because the second call
    ' skipped this block.
    If Not m_Editing Then
      'save the object state for cancel
      m_OldWarehouse_ID = m_Warehouse_ID
      m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
      m_OldWarehouse_Address_ID = m_Warehouse_Address_ID
      m_OldWarehouse_Phone_ID = m_Warehouse_Phone_ID
      m_OldWarehouse_Fax_ID = m_Warehouse_Fax_ID
      m_OldDirections_TX = m_Directions_TX
      m_OldNotes_TX = m_Notes_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldAddress_TX = m_Address_TX
      m_OldCity_TX = m_City_TX
      m_OldState_TX = m_State_TX
      m_OldZip_TX = m_Zip_TX
      m_OldCountry_TX = m_Country_TX
      m_OldPhone_TX = m_Phone_TX
      m_OldFax = m_Fax
      m_OldDefault_Warehouse_Location_ID = m_Default_Warehouse_Location_ID
      m_OldAccounting_Dept_ID = m_Accounting_Dept_ID
      m_OldAccount_Set_ID = m_Account_Set_ID
      m_OldWarehouse_Mailing_Name_TX = m_Warehouse_Mailing_Name_TX
      m_OldWeb_Location_ID = m_Web_Location_ID
    End If
    ' Set on every call, whether or not a snapshot was taken. CancelEdit is what clears it.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Rolls back to the values saved by the first BeginEdit. It writes the fields directly, so no
  ''' NotifyPropertyChanged calls are made for the restored values.
  ''' </summary>
  Overrides Sub CancelEdit()
    ' The guard means the Old fields are used only after BeginEdit has filled them. Without it,
    ' Nothing or values left over from an earlier edit would overwrite the current record.
    If m_Editing Then
      'reload the object state
      m_Warehouse_ID = m_OldWarehouse_ID
      m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
      m_Warehouse_Address_ID = m_OldWarehouse_Address_ID
      m_Warehouse_Phone_ID = m_OldWarehouse_Phone_ID
      m_Warehouse_Fax_ID = m_OldWarehouse_Fax_ID
      m_Directions_TX = m_OldDirections_TX
      m_Notes_TX = m_OldNotes_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Address_TX = m_OldAddress_TX
      m_City_TX = m_OldCity_TX
      m_State_TX = m_OldState_TX
      m_Zip_TX = m_OldZip_TX
      m_Country_TX = m_OldCountry_TX
      m_Phone_TX = m_OldPhone_TX
      m_Fax = m_OldFax
      m_Default_Warehouse_Location_ID = m_OldDefault_Warehouse_Location_ID
      m_Accounting_Dept_ID = m_OldAccounting_Dept_ID
      m_Account_Set_ID = m_OldAccount_Set_ID
      m_Warehouse_Mailing_Name_TX = m_OldWarehouse_Mailing_Name_TX
      m_Web_Location_ID = m_OldWeb_Location_ID
    End If
    'if this is a CanAddNew object then removed it from collection
    If m_NewObject And m_ParentList IsNot Nothing Then
      ' Runs whether or not an edit was pending. When m_NewObject is set and a parent list is
      ' attached, the object removes itself from that list, so cancelling an added row discards
      ' it.
      m_ParentList.Remove(Me)
    End If
    ' Cleared last, after any removal, so the next BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub

  ''' <summary>
  ''' GUID carried between this object and its DTOs. LoadDataFromDto takes it from the incoming DTO,
  ''' GetDto writes it back, and GetClone gives the copy a new one.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      ' Unlike the column setters, this one stores any value without comparing it and makes no
      ' NotifyPropertyChanged call.
      m_DtoGUID = value
    End Set
  End Property


  ''' <summary>
  ''' Key column, also returned by PkId. The setter changes the field and notifies in three cases
  ''' only: Nothing to a value, a value to Nothing, or one value to a different one. Assigning the
  ''' value already stored, or Nothing over Nothing, does nothing.
  ''' </summary>
  Public Property Warehouse_ID() As Nullable(Of Decimal)

    Get
      Return m_Warehouse_ID

    End Get

    Set(ByVal value As Nullable(Of Decimal))

      ' Both operands of And are evaluated, which is harmless here because HasValue never throws
      ' on an empty Nullable.
      If value.HasValue And Not m_Warehouse_ID.HasValue Then
        m_Warehouse_ID = value
        NotifyPropertyChanged("Warehouse_ID")
      ElseIf m_Warehouse_ID.HasValue And Not value.HasValue Then
        m_Warehouse_ID = value
        NotifyPropertyChanged("Warehouse_ID")
      ElseIf value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID) Then
        m_Warehouse_ID = value
        NotifyPropertyChanged("Warehouse_ID")
      End If

    End Set


  End Property

  ''' <summary>
  ''' String setters treat Nothing and "" as the same empty state. With Nothing stored, assigning ""
  ''' matches no branch, so the field stays Nothing and no notification is made. With "Main" stored,
  ''' assigning "" stores "" and notifies, and assigning "main" also notifies because Equals is
  ''' ordinal and case-sensitive.
  ''' </summary>
  Public Property Warehouse_Name_TX() As String

    Get
      Return m_Warehouse_Name_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
        m_Warehouse_Name_TX = value
        NotifyPropertyChanged("Warehouse_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Warehouse_Name_TX = value
        NotifyPropertyChanged("Warehouse_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
        m_Warehouse_Name_TX = value
        NotifyPropertyChanged("Warehouse_Name_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the same three-case rule as Warehouse_ID. Clearing the reference to Nothing counts as a
  ''' change and notifies.
  ''' </summary>
  Public Property Warehouse_Address_ID() As Nullable(Of Decimal)

    Get
      Return m_Warehouse_Address_ID

    End Get

    Set(ByVal value As Nullable(Of Decimal))

      If value.HasValue And Not m_Warehouse_Address_ID.HasValue Then
        m_Warehouse_Address_ID = value
        NotifyPropertyChanged("Warehouse_Address_ID")
      ElseIf m_Warehouse_Address_ID.HasValue And Not value.HasValue Then
        m_Warehouse_Address_ID = value
        NotifyPropertyChanged("Warehouse_Address_ID")
      ElseIf value.HasValue AndAlso m_Warehouse_Address_ID.HasValue AndAlso Not value.Equals(m_Warehouse_Address_ID) Then
        m_Warehouse_Address_ID = value
        NotifyPropertyChanged("Warehouse_Address_ID")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the nullable rule of Warehouse_ID. Assigning the ID already stored makes no
  ''' NotifyPropertyChanged call, so reloading unchanged data produces no notification for this
  ''' column.
  ''' </summary>
  Public Property Warehouse_Phone_ID() As Nullable(Of Decimal)

    Get
      Return m_Warehouse_Phone_ID

    End Get

    Set(ByVal value As Nullable(Of Decimal))

      If value.HasValue And Not m_Warehouse_Phone_ID.HasValue Then
        m_Warehouse_Phone_ID = value
        NotifyPropertyChanged("Warehouse_Phone_ID")
      ElseIf m_Warehouse_Phone_ID.HasValue And Not value.HasValue Then
        m_Warehouse_Phone_ID = value
        NotifyPropertyChanged("Warehouse_Phone_ID")
      ElseIf value.HasValue AndAlso m_Warehouse_Phone_ID.HasValue AndAlso Not value.Equals(m_Warehouse_Phone_ID) Then
        m_Warehouse_Phone_ID = value
        NotifyPropertyChanged("Warehouse_Phone_ID")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the nullable rule. A zero still counts as a value: with Nothing stored, assigning 0
  ''' stores it and notifies.
  ''' </summary>
  Public Property Warehouse_Fax_ID() As Nullable(Of Decimal)

    Get
      Return m_Warehouse_Fax_ID

    End Get

    Set(ByVal value As Nullable(Of Decimal))

      If value.HasValue And Not m_Warehouse_Fax_ID.HasValue Then
        m_Warehouse_Fax_ID = value
        NotifyPropertyChanged("Warehouse_Fax_ID")
      ElseIf m_Warehouse_Fax_ID.HasValue And Not value.HasValue Then
        m_Warehouse_Fax_ID = value
        NotifyPropertyChanged("Warehouse_Fax_ID")
      ElseIf value.HasValue AndAlso m_Warehouse_Fax_ID.HasValue AndAlso Not value.Equals(m_Warehouse_Fax_ID) Then
        m_Warehouse_Fax_ID = value
        NotifyPropertyChanged("Warehouse_Fax_ID")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the string rule. Whitespace is not empty to IsNullOrEmpty, so replacing "" with " "
  ''' stores the space and notifies.
  ''' </summary>
  Public Property Directions_TX() As String

    Get
      Return m_Directions_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Directions_TX) Then
        m_Directions_TX = value
        NotifyPropertyChanged("Directions_TX")
      ElseIf Not String.IsNullOrEmpty(m_Directions_TX) And String.IsNullOrEmpty(value) Then
        m_Directions_TX = value
        NotifyPropertyChanged("Directions_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Directions_TX) AndAlso Not value.Equals(m_Directions_TX) Then
        m_Directions_TX = value
        NotifyPropertyChanged("Directions_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the string rule. An empty string never replaces Nothing, so a note loaded as Nothing and
  ''' then assigned "" still reads back as Nothing.
  ''' </summary>
  Public Property Notes_TX() As String

    Get
      Return m_Notes_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Notes_TX) Then
        m_Notes_TX = value
        NotifyPropertyChanged("Notes_TX")
      ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(value) Then
        m_Notes_TX = value
        NotifyPropertyChanged("Notes_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso Not value.Equals(m_Notes_TX) Then
        m_Notes_TX = value
        NotifyPropertyChanged("Notes_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Nullable date under the same three-case rule. In the third branch, only a value that Equals
  ''' reports as different is stored and notified.
  ''' </summary>
  Public Property Creat_DT() As Nullable(Of Date)

    Get
      Return m_Creat_DT

    End Get

    Set(ByVal value As Nullable(Of Date))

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

  ''' <summary>
  ''' Uses the string rule. The text is stored and later written by GetDto exactly as given; nothing
  ''' here trims it or changes its case.
  ''' </summary>
  Public Property Creat_BY() As String

    Get
      Return m_Creat_BY

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Nullable date under the three-case rule. LoadDataFromDto writes it along with the other
  ''' columns, so a changed timestamp from the DTO calls NotifyPropertyChanged like any other
  ''' change.
  ''' </summary>
  Public Property Mod_DT() As Nullable(Of Date)

    Get
      Return m_Mod_DT

    End Get

    Set(ByVal value As Nullable(Of Date))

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

  ''' <summary>
  ''' Uses the string rule. "" and Nothing are the same here, so clearing an already-empty value
  ''' makes no call.
  ''' </summary>
  Public Property Mod_BY() As String

    Get
      Return m_Mod_BY

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      End If

    End Set


  End Property

  ''' <summary>
  ''' LoadDefaults sets this to "Y". The setter accepts any text, because nothing here checks for a
  ''' Y or N value, and reassigning the current value is ignored.
  ''' </summary>
  Public Property Activ_YN() As String

    Get
      Return m_Activ_YN

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the string rule. Comparison is ordinal, so "1 Main St" and "1 Main St." are different
  ''' values and switching between them notifies.
  ''' </summary>
  Public Property Address_TX() As String

    Get
      Return m_Address_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) Then
        m_Address_TX = value
        NotifyPropertyChanged("Address_TX")
      ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) Then
        m_Address_TX = value
        NotifyPropertyChanged("Address_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not value.Equals(m_Address_TX) Then
        m_Address_TX = value
        NotifyPropertyChanged("Address_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the string rule. Case counts: changing "boston" to "Boston" stores the new text and
  ''' notifies.
  ''' </summary>
  Public Property City_TX() As String

    Get
      Return m_City_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_City_TX) Then
        m_City_TX = value
        NotifyPropertyChanged("City_TX")
      ElseIf Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(value) Then
        m_City_TX = value
        NotifyPropertyChanged("City_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not value.Equals(m_City_TX) Then
        m_City_TX = value
        NotifyPropertyChanged("City_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the string rule, with no check on length or format at this level.
  ''' </summary>
  Public Property State_TX() As String

    Get
      Return m_State_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_State_TX) Then
        m_State_TX = value
        NotifyPropertyChanged("State_TX")
      ElseIf Not String.IsNullOrEmpty(m_State_TX) And String.IsNullOrEmpty(value) Then
        m_State_TX = value
        NotifyPropertyChanged("State_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not value.Equals(m_State_TX) Then
        m_State_TX = value
        NotifyPropertyChanged("State_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Held as text, so leading zeros survive. "02134" and "2134" are different values, and switching
  ''' between them notifies.
  ''' </summary>
  Public Property Zip_TX() As String

    Get
      Return m_Zip_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Zip_TX) Then
        m_Zip_TX = value
        NotifyPropertyChanged("Zip_TX")
      ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(value) Then
        m_Zip_TX = value
        NotifyPropertyChanged("Zip_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not value.Equals(m_Zip_TX) Then
        m_Zip_TX = value
        NotifyPropertyChanged("Zip_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the string rule. An empty value from the DTO never overwrites a Nothing field.
  ''' </summary>
  Public Property Country_TX() As String

    Get
      Return m_Country_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Country_TX) Then
        m_Country_TX = value
        NotifyPropertyChanged("Country_TX")
      ElseIf Not String.IsNullOrEmpty(m_Country_TX) And String.IsNullOrEmpty(value) Then
        m_Country_TX = value
        NotifyPropertyChanged("Country_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not value.Equals(m_Country_TX) Then
        m_Country_TX = value
        NotifyPropertyChanged("Country_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Text form of a phone number, set independently of Warehouse_Phone_ID. Changing one does not
  ''' touch the other.
  ''' </summary>
  Public Property Phone_TX() As String

    Get
      Return m_Phone_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Phone_TX) Then
        m_Phone_TX = value
        NotifyPropertyChanged("Phone_TX")
      ElseIf Not String.IsNullOrEmpty(m_Phone_TX) And String.IsNullOrEmpty(value) Then
        m_Phone_TX = value
        NotifyPropertyChanged("Phone_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Phone_TX) AndAlso Not value.Equals(m_Phone_TX) Then
        m_Phone_TX = value
        NotifyPropertyChanged("Phone_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Text form of a fax number, separate from Warehouse_Fax_ID. The two are assigned and compared
  ''' independently.
  ''' </summary>
  Public Property Fax() As String

    Get
      Return m_Fax

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax) Then
        m_Fax = value
        NotifyPropertyChanged("Fax")
      ElseIf Not String.IsNullOrEmpty(m_Fax) And String.IsNullOrEmpty(value) Then
        m_Fax = value
        NotifyPropertyChanged("Fax")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fax) AndAlso Not value.Equals(m_Fax) Then
        m_Fax = value
        NotifyPropertyChanged("Fax")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the nullable rule. Assigning Nothing over a stored ID clears it and notifies.
  ''' </summary>
  Public Property Default_Warehouse_Location_ID() As Nullable(Of Decimal)

    Get
      Return m_Default_Warehouse_Location_ID

    End Get

    Set(ByVal value As Nullable(Of Decimal))

      If value.HasValue And Not m_Default_Warehouse_Location_ID.HasValue Then
        m_Default_Warehouse_Location_ID = value
        NotifyPropertyChanged("Default_Warehouse_Location_ID")
      ElseIf m_Default_Warehouse_Location_ID.HasValue And Not value.HasValue Then
        m_Default_Warehouse_Location_ID = value
        NotifyPropertyChanged("Default_Warehouse_Location_ID")
      ElseIf value.HasValue AndAlso m_Default_Warehouse_Location_ID.HasValue AndAlso Not value.Equals(m_Default_Warehouse_Location_ID) Then
        m_Default_Warehouse_Location_ID = value
        NotifyPropertyChanged("Default_Warehouse_Location_ID")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the nullable rule, with the same by-value decimal comparison as Warehouse_ID.
  ''' </summary>
  Public Property Accounting_Dept_ID() As Nullable(Of Decimal)

    Get
      Return m_Accounting_Dept_ID

    End Get

    Set(ByVal value As Nullable(Of Decimal))

      If value.HasValue And Not m_Accounting_Dept_ID.HasValue Then
        m_Accounting_Dept_ID = value
        NotifyPropertyChanged("Accounting_Dept_ID")
      ElseIf m_Accounting_Dept_ID.HasValue And Not value.HasValue Then
        m_Accounting_Dept_ID = value
        NotifyPropertyChanged("Accounting_Dept_ID")
      ElseIf value.HasValue AndAlso m_Accounting_Dept_ID.HasValue AndAlso Not value.Equals(m_Accounting_Dept_ID) Then
        m_Accounting_Dept_ID = value
        NotifyPropertyChanged("Accounting_Dept_ID")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the nullable rule. Only Nothing-to-value, value-to-Nothing, or a different value changes
  ''' the field.
  ''' </summary>
  Public Property Account_Set_ID() As Nullable(Of Decimal)

    Get
      Return m_Account_Set_ID

    End Get

    Set(ByVal value As Nullable(Of Decimal))

      If value.HasValue And Not m_Account_Set_ID.HasValue Then
        m_Account_Set_ID = value
        NotifyPropertyChanged("Account_Set_ID")
      ElseIf m_Account_Set_ID.HasValue And Not value.HasValue Then
        m_Account_Set_ID = value
        NotifyPropertyChanged("Account_Set_ID")
      ElseIf value.HasValue AndAlso m_Account_Set_ID.HasValue AndAlso Not value.Equals(m_Account_Set_ID) Then
        m_Account_Set_ID = value
        NotifyPropertyChanged("Account_Set_ID")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Uses the string rule and is kept separate from Warehouse_Name_TX. Neither setter updates the
  ''' other.
  ''' </summary>
  Public Property Warehouse_Mailing_Name_TX() As String

    Get
      Return m_Warehouse_Mailing_Name_TX

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Mailing_Name_TX) Then
        m_Warehouse_Mailing_Name_TX = value
        NotifyPropertyChanged("Warehouse_Mailing_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Warehouse_Mailing_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Warehouse_Mailing_Name_TX = value
        NotifyPropertyChanged("Warehouse_Mailing_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Mailing_Name_TX) AndAlso Not value.Equals(m_Warehouse_Mailing_Name_TX) Then
        m_Warehouse_Mailing_Name_TX = value
        NotifyPropertyChanged("Warehouse_Mailing_Name_TX")
      End If

    End Set


  End Property

  ''' <summary>
  ''' Held as text, unlike the other ID columns, so it follows the string rule: "" and Nothing are
  ''' the same value.
  ''' </summary>
  Public Property Web_Location_ID() As String

    Get
      Return m_Web_Location_ID

    End Get

    Set(ByVal value As String)

      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Location_ID) Then
        m_Web_Location_ID = value
        NotifyPropertyChanged("Web_Location_ID")
      ElseIf Not String.IsNullOrEmpty(m_Web_Location_ID) And String.IsNullOrEmpty(value) Then
        m_Web_Location_ID = value
        NotifyPropertyChanged("Web_Location_ID")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Location_ID) AndAlso Not value.Equals(m_Web_Location_ID) Then
        m_Web_Location_ID = value
        NotifyPropertyChanged("Web_Location_ID")
      End If

    End Set


  End Property


  ''' <summary>
  ''' Read-only value recorded by the last AcceptChanges. Setters, BeginEdit and CancelEdit never
  ''' move it, so comparing it with Warehouse_ID shows whether the key changed since that baseline.
  ''' </summary>
  Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgWarehouse_ID
    End Get
  End Property
  Public ReadOnly Property OriginalWarehouse_Name_TX() As String
    Get
      Return m_OrgWarehouse_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalWarehouse_Address_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgWarehouse_Address_ID
    End Get
  End Property
  Public ReadOnly Property OriginalWarehouse_Phone_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgWarehouse_Phone_ID
    End Get
  End Property
  Public ReadOnly Property OriginalWarehouse_Fax_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgWarehouse_Fax_ID
    End Get
  End Property
  Public ReadOnly Property OriginalDirections_TX() As String
    Get
      Return m_OrgDirections_TX
    End Get
  End Property
  Public ReadOnly Property OriginalNotes_TX() As String
    Get
      Return m_OrgNotes_TX
    End Get
  End Property
  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property
  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property
  Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
    Get
      Return m_OrgMod_DT
    End Get
  End Property
  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property
  ''' <summary>
  ''' After LoadDataFromDto(dto, False), this keeps the previous baseline while Activ_YN holds the
  ''' loaded value.
  ''' </summary>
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
  Public ReadOnly Property OriginalPhone_TX() As String
    Get
      Return m_OrgPhone_TX
    End Get
  End Property
  ''' <summary>
  ''' Baseline for Fax, kept apart from OriginalWarehouse_Fax_ID in the same way the two current
  ''' values are kept apart.
  ''' </summary>
  Public ReadOnly Property OriginalFax() As String
    Get
      Return m_OrgFax
    End Get
  End Property
  Public ReadOnly Property OriginalDefault_Warehouse_Location_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgDefault_Warehouse_Location_ID
    End Get
  End Property
  Public ReadOnly Property OriginalAccounting_Dept_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgAccounting_Dept_ID
    End Get
  End Property
  Public ReadOnly Property OriginalAccount_Set_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgAccount_Set_ID
    End Get
  End Property
  Public ReadOnly Property OriginalWarehouse_Mailing_Name_TX() As String
    Get
      Return m_OrgWarehouse_Mailing_Name_TX
    End Get
  End Property
  ''' <summary>
  ''' Last of the Original properties. Each column needs a matching entry in AcceptChanges for its
  ''' Original value to be kept up to date.
  ''' </summary>
  Public ReadOnly Property OriginalWeb_Location_ID() As String
    Get
      Return m_OrgWeb_Location_ID
    End Get
  End Property

  ''' <summary>
  ''' Boxes Warehouse_ID. A Warehouse_ID of Nothing boxes to Nothing, so an object without a key
  ''' reports Nothing here.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Warehouse_ID
    End Get
  End Property

  ''' <summary>
  ''' Loads server data and accepts it as the baseline in a single call.
  ''' </summary>
  Public Sub LoadDataFromDto(dto As dtoWarehouse)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Copies the DTO into this object through the property setters, so each column follows the
  ''' setter rules: an empty string in the DTO does not replace a Nothing field, and only differing
  ''' values call NotifyPropertyChanged. With Accept set to True the loaded values become the
  ''' Original baseline. With Accept set to False the previous baseline stays, so the loaded values
  ''' show as differences from the Original properties.
  ''' </summary>
  Public Sub LoadDataFromDto(dto As dtoWarehouse, Accept As Boolean)
    StartDataLoad()

    ' Kept on the object. GetDto later replaces it with a new instance instead of updating this
    ' one.
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    ' IsDeleted is taken from the DTO before the columns, inside the same load bracket.
    IsDeleted = dto.IsDeleted
    Warehouse_ID = dto.Warehouse_ID
    Warehouse_Name_TX = dto.Warehouse_Name_TX
    Warehouse_Address_ID = dto.Warehouse_Address_ID
    Warehouse_Phone_ID = dto.Warehouse_Phone_ID
    Warehouse_Fax_ID = dto.Warehouse_Fax_ID
    Directions_TX = dto.Directions_TX
    Notes_TX = dto.Notes_TX
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    Address_TX = dto.Address_TX
    City_TX = dto.City_TX
    State_TX = dto.State_TX
    Zip_TX = dto.Zip_TX
    Country_TX = dto.Country_TX
    Phone_TX = dto.Phone_TX
    Fax = dto.Fax
    Default_Warehouse_Location_ID = dto.Default_Warehouse_Location_ID
    Accounting_Dept_ID = dto.Accounting_Dept_ID
    Account_Set_ID = dto.Account_Set_ID
    Warehouse_Mailing_Name_TX = dto.Warehouse_Mailing_Name_TX
    Web_Location_ID = dto.Web_Location_ID
    ' Closes the load bracket before AcceptChanges, so the baseline is taken after loading ends.
    EndDataLoad()
    If Accept Then
      AcceptChanges()
    End If
    ' Runs last, after any AcceptChanges, so child loading sees this object's columns already in
    ' place.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new DTO from the current values. At most one status flag is set here: an inserted
  ''' object gets IsInserted only, even if it also has changes; otherwise HasChanges is set only
  ''' when the object reports changes. For example, a row loaded with Accept and then renamed gets
  ''' HasChanges True.
  ''' </summary>
  Public Function GetDto() As dtoWarehouse
    ' A fresh instance on every call, so a DTO returned earlier is not altered by later edits. It
    ' also replaces the DTO kept by LoadDataFromDto.
    m_Dto = New dtoWarehouse()
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    If IsInserted Then
      m_Dto.IsInserted = True
    Else
      If HasChanges Then
        m_Dto.HasChanges = True
      End If
    End If

    ' Columns are read through the property getters and reflect any edit in progress, because
    ' BeginEdit does not freeze them.
    m_Dto.Warehouse_ID = Warehouse_ID
    m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
    m_Dto.Warehouse_Address_ID = Warehouse_Address_ID
    m_Dto.Warehouse_Phone_ID = Warehouse_Phone_ID
    m_Dto.Warehouse_Fax_ID = Warehouse_Fax_ID
    m_Dto.Directions_TX = Directions_TX
    m_Dto.Notes_TX = Notes_TX
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Address_TX = Address_TX
    m_Dto.City_TX = City_TX
    m_Dto.State_TX = State_TX
    m_Dto.Zip_TX = Zip_TX
    m_Dto.Country_TX = Country_TX
    m_Dto.Phone_TX = Phone_TX
    m_Dto.Fax = Fax
    m_Dto.Default_Warehouse_Location_ID = Default_Warehouse_Location_ID
    m_Dto.Accounting_Dept_ID = Accounting_Dept_ID
    m_Dto.Account_Set_ID = Account_Set_ID
    m_Dto.Warehouse_Mailing_Name_TX = Warehouse_Mailing_Name_TX
    m_Dto.Web_Location_ID = Web_Location_ID

    ' Called after m_Dto holds the new DTO and every column is copied, so child DTOs are gathered
    ' while this instance is current and before it is returned.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Copies the current column values into a new Warehouse made by the parameterless constructor,
  ''' writing through its setters so the string and nullable rules apply to the copy. The clone gets
  ''' a new DtoGUID, and this method copies neither the DTO reference, parent list, IsDeleted flag,
  ''' children nor Original values.
  ''' </summary>
  Public Function GetClone() As Warehouse
    Dim dst As New Warehouse()

    ' A new GUID keeps the copy's DtoGUID distinct from the source's.
    dst.DtoGUID = Guid.NewGuid()
    ' The key is copied too, so the clone has the same Warehouse_ID and PkId as the source.
    dst.Warehouse_ID = Warehouse_ID
    dst.Warehouse_Name_TX = Warehouse_Name_TX
    dst.Warehouse_Address_ID = Warehouse_Address_ID
    dst.Warehouse_Phone_ID = Warehouse_Phone_ID
    dst.Warehouse_Fax_ID = Warehouse_Fax_ID
    dst.Directions_TX = Directions_TX
    dst.Notes_TX = Notes_TX
    dst.Creat_DT = Creat_DT
    dst.Creat_BY = Creat_BY
    dst.Mod_DT = Mod_DT
    dst.Mod_BY = Mod_BY
    ' Goes through the setter, so the copy takes the source value. The exception is when both
    ' values are empty, in which case the target keeps its own Nothing or "".
    dst.Activ_YN = Activ_YN
    dst.Address_TX = Address_TX
    dst.City_TX = City_TX
    dst.State_TX = State_TX
    dst.Zip_TX = Zip_TX
    dst.Country_TX = Country_TX
    dst.Phone_TX = Phone_TX
    dst.Fax = Fax
    dst.Default_Warehouse_Location_ID = Default_Warehouse_Location_ID
    dst.Accounting_Dept_ID = Accounting_Dept_ID
    dst.Account_Set_ID = Account_Set_ID
    dst.Warehouse_Mailing_Name_TX = Warehouse_Mailing_Name_TX
    dst.Web_Location_ID = Web_Location_ID
    ' The clone is returned without AcceptChanges being called on it.
    Return dst
  End Function

End Class
