Imports GalriVik

''' <summary>
''' Record for one vendor or manufacturer row. It keeps three copies of every field: the current
''' values, an Old snapshot taken by BeginEdit for CancelEdit, and an Org baseline taken by
''' AcceptChanges for the Original properties. A field added to the class must be added to each of
''' them: the declarations, the long constructor, AcceptChanges, BeginEdit, CancelEdit, its
''' property, its Original property and GetClone. If one is missed, that field will not be restored
''' by CancelEdit or reported by its Original property.
''' </summary>
Public Class LocalVendors
    Inherits BaseBizDataObject

    ' Local Variable Declarations
    Private m_Vendor_ID As Decimal?
    ''' <summary>
    ''' The 32 current-value fields run from m_Vendor_ID down to m_Default_PayTo_Vendor_ID. The long
    ''' constructor, AcceptChanges, BeginEdit, CancelEdit and GetClone each list them in this same
    ''' order, so their copy blocks can be checked against each other line by line.
    ''' </summary>
    Private m_Vendor_Name_TX As String
    Private m_Vendor_YN As String
    Private m_Mfg_YN As String
    Private m_Notes_TX As String
    ''' <summary>
    ''' Date? fields use an empty value, not Date.MinValue, for a missing date. The setters pick
    ''' their branch from HasValue alone, so clearing a date to Nothing raises a notice, and setting
    ''' Date.MinValue over Nothing counts as a new value.
    ''' </summary>
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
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
    Private m_Mfg_Type_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Decimal? keeps the scale it was given. A field can hold 2.0 while the setter treats 2 and
    ''' 2.00 as the same value, so whichever scale was stored first is the one kept and read back.
    ''' </summary>
    Private m_Default_Terms_ID As Decimal?
    Private m_Address_ID As Decimal?
    Private m_Vendor_Account_TX As String
    Private m_Accounting_Link_ID As String
    Private m_Last_Sync_DT As Date?
    Private m_Import_Username_TX As String
    Private m_Import_Password_TX As String
    Private m_Import_Code_TX As String
    Private m_Default_PayTo_Vendor_ID As Decimal?


    ''' <summary>
    ''' These are written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldVendor_ID As Decimal?
    ''' <summary>
    ''' These are separate fields, not references to the current ones. Strings are immutable and
    ''' nullables are copied by value, and a setter can only replace a current field, so it can
    ''' never alter a snapshot through it.
    ''' </summary>
    Private m_OldVendor_Name_TX As String
    Private m_OldVendor_YN As String
    Private m_OldMfg_YN As String
    Private m_OldNotes_TX As String
    ''' <summary>
    ''' Before the first BeginEdit all of these are Nothing. The guard in CancelEdit keeps those
    ''' empty values from being written back while no edit is open.
    ''' </summary>
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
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
    Private m_OldMfg_Type_CD As String
    Private m_OldName_TX As String
    Private m_OldDefault_Terms_ID As Decimal?
    Private m_OldAddress_ID As Decimal?
    Private m_OldVendor_Account_TX As String
    Private m_OldAccounting_Link_ID As String
    Private m_OldLast_Sync_DT As Date?
    Private m_OldImport_Username_TX As String
    Private m_OldImport_Password_TX As String
    Private m_OldImport_Code_TX As String
    ''' <summary>
    ''' This snapshot is independent of the Org baseline below, so an AcceptChanges in the middle of
    ''' an edit does not change what CancelEdit will restore.
    ''' </summary>
    Private m_OldDefault_PayTo_Vendor_ID As Decimal?


    ''' <summary>
    ''' These are written only by AcceptChanges and read only by the Original properties.
    ''' </summary>
    Private m_OrgVendor_ID As Decimal?
    ''' <summary>
    ''' Nothing is compared or filtered when these are copied. After AcceptChanges, each Org field
    ''' holds exactly the stored form of its current field, including whether it is Nothing or "".
    ''' </summary>
    Private m_OrgVendor_Name_TX As String
    Private m_OrgVendor_YN As String
    Private m_OrgMfg_YN As String
    Private m_OrgNotes_TX As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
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
    Private m_OrgMfg_Type_CD As String
    Private m_OrgName_TX As String
    Private m_OrgDefault_Terms_ID As Decimal?
    Private m_OrgAddress_ID As Decimal?
    Private m_OrgVendor_Account_TX As String
    Private m_OrgAccounting_Link_ID As String
    Private m_OrgLast_Sync_DT As Date?
    Private m_OrgImport_Username_TX As String
    Private m_OrgImport_Password_TX As String
    Private m_OrgImport_Code_TX As String
    ''' <summary>
    ''' Like the Old fields, these are not copied by GetClone, so a clone starts with an empty
    ''' baseline.
    ''' </summary>
    Private m_OrgDefault_PayTo_Vendor_ID As Decimal?

    ''' <summary>
    ''' This is Friend so that code in the same assembly can set it directly, which skips the
    ''' connection copy done by the ParentList setter.
    ''' </summary>
    Friend m_ParentList As LocalVendorsCollection

    ''' <summary>
    ''' LoadNew runs here only. The long constructor skips it.
    ''' </summary>
    Public Sub New()
        ' Whatever LoadNew sets up is present on records made by this constructor and absent on
        ' records made by the long one. GetClone builds its copy with this constructor, so a clone
        ' runs LoadNew before its object initializer sets any field.
        LoadNew()
    End Sub

    ''' <summary>
    ''' This constructor writes the fields directly. It raises no notices and does not call LoadNew.
    ''' The Old and Org fields stay Nothing, so every Original property returns Nothing until
    ''' AcceptChanges is called.
    ''' </summary>
    Public Sub New(nVendor_ID As Decimal?, nVendor_Name_TX As String, nVendor_YN As String, nMfg_YN As String, nNotes_TX As String, nCreat_DT As Date?, nCreat_BY As String, nMod_DT As Date?, nMod_BY As String, nActiv_YN As String, nAddress_TX As String, nCity_TX As String, nState_TX As String, nZip_TX As String, nCountry_TX As String, nRef_Address_CD As String, nHome_Phone As String, nCell_Phone As String, nFax_Phone As String, nEmail_TX As String, nWeb_TX As String, nMfg_Type_CD As String, nName_TX As String, nDefault_Terms_ID As Decimal?, nAddress_ID As Decimal?, nVendor_Account_TX As String, nAccounting_Link_ID As String, nLast_Sync_DT As Date?, nImport_Username_TX As String, nImport_Password_TX As String, nImport_Code_TX As String, nDefault_PayTo_Vendor_ID As Decimal?)
        ' The parameters map one to one onto the fields in declaration order. Inserting a field
        ' into the middle of the list shifts every later parameter, so any positional call of this
        ' constructor must be updated with it.
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Vendor_YN = nVendor_YN
        m_Mfg_YN = nMfg_YN
        m_Notes_TX = nNotes_TX
        ' Nullable arguments are stored as passed, so Nothing for a date or an ID leaves that
        ' property reading Nothing rather than a default such as zero.
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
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
        ' No setter runs here, so the rule that Nothing equals "" is not applied. An "" passed in
        ' is stored as "". A later assignment of Nothing through the property then matches no
        ' branch and leaves the "" in place.
        m_Default_PayTo_Vendor_ID = nDefault_PayTo_Vendor_ID
    End Sub

    ' Relationship Properties
    Public Property ParentList As LocalVendorsCollection
        Get
            ' This returns the field whether it was filled through the setter below or written
            ' directly as m_ParentList. Only the setter route also copies the connections.
            Return m_ParentList
        End Get
        Set(value As LocalVendorsCollection)
            ' There is no equality check and no PropertyChanged notice for this property, so
            ' assigning the same list again silently repeats the connection copy.
            m_ParentList = value
            ' The value must not be Nothing, because its DBConn and LocalDBConn are read to give
            ' this record the same connections as the list that holds it. m_ParentList is already
            ' assigned before these reads.
            SetDBConn(value.DBConn)
            ' DBConn is copied before LocalDBConn. If SetDBConn throws, LocalSetDBConn never runs
            ' and the record keeps its old local connection.
            LocalSetDBConn(value.LocalDBConn)
        End Set
    End Property

    ''' <summary>
    ''' This makes the current values the new baseline for the Original properties. It does not
    ''' touch the Old snapshot or the editing flag.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' After this runs, each Original property equals its current property until the next
        ' setter call. A later CancelEdit restores from the Old fields without moving the Org
        ' fields, so the two can then differ.
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgVendor_YN = m_Vendor_YN
        m_OrgMfg_YN = m_Mfg_YN
        m_OrgNotes_TX = m_Notes_TX
        ' Example: Creat_DT is empty, AcceptChanges runs, then Creat_DT is set to a date. Creat_DT
        ' now has a value, but OriginalCreat_DT still reads Nothing until the next AcceptChanges
        ' copies the date across.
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
        ' Every value is copied unconditionally, so calling AcceptChanges twice in a row leaves
        ' the Org fields the same as after the first call.
        m_OrgDefault_PayTo_Vendor_ID = m_Default_PayTo_Vendor_ID
        ' The base call comes last, so the Org fields already hold the accepted values when the
        ' base class runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Calls are not counted. Two BeginEdit calls followed by one CancelEdit close the edit
    ''' entirely, because CancelEdit clears the flag in one step rather than stepping back one
    ''' level.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit. Nested calls leave it alone, so
        ' CancelEdit always returns to the values from before the outermost BeginEdit.
        If Not m_Editing Then
            ' The snapshot takes the current values, not the Org baseline. Edits made before this
            ' call but never accepted are therefore kept by a later CancelEdit.
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldVendor_YN = m_Vendor_YN
            m_OldMfg_YN = m_Mfg_YN
            m_OldNotes_TX = m_Notes_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAddress_TX = m_Address_TX
            ' Example: City_TX is "A", then BeginEdit, City_TX set to "B", BeginEdit again,
            ' City_TX set to "C", then CancelEdit. The second BeginEdit copied nothing, so City_TX
            ' goes back to "A", not to "B".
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
        ' This is set after the snapshot, so every later BeginEdit skips the copy until CancelEdit
        ' clears the flag.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: the fields are restored first, then a new record may be
    ''' removed from its list, then the flag is cleared. The list's Remove therefore sees the
    ''' restored values while m_Editing is still True.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit, the Old fields may be stale or unset, so the current values are
        ' left as they are.
        If m_Editing Then
            ' The restore writes the fields directly rather than going through the properties, so
            ' no PropertyChanged notices are raised. Bound views are not told that the values went
            ' back.
            m_Vendor_ID = m_OldVendor_ID
            ' Example: Vendor_Name_TX is "North" at BeginEdit and is then set to "". The restore
            ' writes "North" straight back, and OriginalVendor_Name_TX still shows whatever the
            ' last AcceptChanges stored.
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Vendor_YN = m_OldVendor_YN
            m_Mfg_YN = m_OldMfg_YN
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
            ' PkId reads Vendor_ID, so restoring m_Vendor_ID here also moves the record's lookup
            ' key back to its value at BeginEdit, again with no notice.
            m_Default_PayTo_Vendor_ID = m_OldDefault_PayTo_Vendor_ID
        End If
        ' This runs whether or not an edit was open. A record still flagged as new is taken out of
        ' its list on any CancelEdit, even after all of its fields have been restored.
        If m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        ' The flag is cleared last and in every case, so even a CancelEdit with no open edit
        ' leaves the record ready for the next BeginEdit to take a fresh snapshot.
        m_Editing = False
    End Sub

    ' Public Properties
    Public Property Vendor_ID As Decimal?
        Get
            ' Without a value this returns Nothing, which becomes an empty Decimal? rather than 0.
            If Not m_Vendor_ID.HasValue Then Return Nothing
            ' Return m_Vendor_ID.Value widens back to Decimal?, so the getter yields the same
            ' value the field holds, and callers test HasValue on the result.
            Return m_Vendor_ID.Value
        End Get
        Set(value As Decimal?)
            ' The three branches are: a value appears, a value is cleared, and a value changes.
            ' Two equal values, or two empty ones, raise nothing. Decimal equality ignores scale,
            ' so 5.0 and 5.00 are equal: setting 5.00 over a stored 5.0 keeps 5.0 and raises no
            ' notice.
            If value.HasValue And Not m_Vendor_ID.HasValue Then
                ' The first two tests use the non-short-circuit And, so both HasValue checks are
                ' evaluated. HasValue cannot throw, so this only costs a second check.
                m_Vendor_ID = value
                ' The name passed here must match the property name exactly, or bound controls
                ' will not pick up the change.
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not value.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID) Then
                ' Example: stored 3 with value 4 reaches this branch, which assigns and notifies.
                ' Stored 3 with value 3 matches no branch and the field is left untouched, and so
                ' does stored empty with value empty.
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The setter follows the string rules given for Vendor_Name_TX: Nothing and "" are equal, and
    ''' other values compare ordinally with case.
    ''' </summary>
    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            ' In these string setters, Nothing and "" count as the same value. Assigning "" to a
            ' field that holds Nothing, or Nothing to one that holds "", matches no branch, so the
            ' field keeps its old form and nothing is raised. Two non-empty values are compared
            ' with String.Equals, which is ordinal and case-sensitive, so changing "abc" to "ABC"
            ' stores the new value and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                ' Example: field Nothing with value "X" takes the first branch. Field "X" with
                ' value "" takes the second and stores "", not Nothing. Field "X" with value "X"
                ' matches no branch.
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty string is stored here, with no limit on contents or length, and the same holds
    ''' for every string setter in this class.
    ''' </summary>
    Public Property Vendor_YN As String
        Get
            Return m_Vendor_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_YN) Then
                m_Vendor_YN = value
                NotifyPropertyChanged("Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_YN) And String.IsNullOrEmpty(value) Then
                m_Vendor_YN = value
                NotifyPropertyChanged("Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_YN) AndAlso Not value.Equals(m_Vendor_YN) Then
                m_Vendor_YN = value
                NotifyPropertyChanged("Vendor_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Case counts in the ordinal compare, so changing "y" to "Y" stores the new value and raises a
    ''' notice.
    ''' </summary>
    Public Property Mfg_YN As String
        Get
            Return m_Mfg_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_YN) Then
                m_Mfg_YN = value
                NotifyPropertyChanged("Mfg_YN")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_YN) And String.IsNullOrEmpty(value) Then
                m_Mfg_YN = value
                NotifyPropertyChanged("Mfg_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_YN) AndAlso Not value.Equals(m_Mfg_YN) Then
                m_Mfg_YN = value
                NotifyPropertyChanged("Mfg_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Whitespace is not trimmed and is not treated as empty, so "  " is a real value. Setting it
    ''' over Nothing stores it and notifies, and clearing it back to "" notifies again.
    ''' </summary>
    Public Property Notes_TX As String
        Get
            Return m_Notes_TX
        End Get
        Set(value As String)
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
    ''' The setter follows the nullable rules given for Vendor_ID, and dates compare by ticks only.
    ''' </summary>
    Public Property Creat_DT As Date?
        Get
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return m_Creat_DT.Value
        End Get
        Set(value As Date?)
            ' DateTime equality compares ticks only, so a value that differs only in its
            ' DateTimeKind counts as equal. The stored value then keeps its old Kind and no notice
            ' is raised.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                ' Comparison is to the tick, so a value that differs by a single tick counts as a
                ' change and notifies. No rounding to seconds or days is done here.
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
        Set(value As String)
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
    ''' The setter checks no order against Creat_DT, so a Mod_DT earlier than Creat_DT is stored and
    ''' notified like any other value.
    ''' </summary>
    Public Property Mod_DT As Date?
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return m_Mod_DT.Value
        End Get
        Set(value As Date?)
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
    ''' Mod_BY is not touched when other fields change. It changes only when it is itself assigned,
    ''' through this setter, the long constructor or CancelEdit.
    ''' </summary>
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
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
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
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
    ''' Address_TX and the text fields after it through Country_TX are kept apart from Address_ID.
    ''' No code in this class links the text to the ID or updates one when the other changes.
    ''' </summary>
    Public Property Address_TX As String
        Get
            Return m_Address_TX
        End Get
        Set(value As String)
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
    Public Property City_TX As String
        Get
            Return m_City_TX
        End Get
        Set(value As String)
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
    ''' No list of allowed values is checked, so any non-empty text is stored. "ab" and "AB" differ,
    ''' and a switch between them notifies.
    ''' </summary>
    Public Property State_TX As String
        Get
            Return m_State_TX
        End Get
        Set(value As String)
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
    ''' The value is held as text, so leading zeros are kept. "01234" and "1234" differ ordinally,
    ''' and replacing one with the other raises a notice.
    ''' </summary>
    Public Property Zip_TX As String
        Get
            Return m_Zip_TX
        End Get
        Set(value As String)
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
    Public Property Country_TX As String
        Get
            Return m_Country_TX
        End Get
        Set(value As String)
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
    Public Property Ref_Address_CD As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Address_CD) Then
                m_Ref_Address_CD = value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Address_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Address_CD = value
                NotifyPropertyChanged("Ref_Address_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Address_CD) AndAlso Not value.Equals(m_Ref_Address_CD) Then
                m_Ref_Address_CD = value
                NotifyPropertyChanged("Ref_Address_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Phone strings are stored exactly as given, with no formatting. "555-1234" and "5551234"
    ''' compare unequal, so a change between them notifies.
    ''' </summary>
    Public Property Home_Phone As String
        Get
            Return m_Home_Phone
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Home_Phone) Then
                m_Home_Phone = value
                NotifyPropertyChanged("Home_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(value) Then
                m_Home_Phone = value
                NotifyPropertyChanged("Home_Phone")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Home_Phone) AndAlso Not value.Equals(m_Home_Phone) Then
                m_Home_Phone = value
                NotifyPropertyChanged("Home_Phone")
            End If
        End Set
    End Property
    Public Property Cell_Phone As String
        Get
            Return m_Cell_Phone
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cell_Phone) Then
                m_Cell_Phone = value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(value) Then
                m_Cell_Phone = value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cell_Phone) AndAlso Not value.Equals(m_Cell_Phone) Then
                m_Cell_Phone = value
                NotifyPropertyChanged("Cell_Phone")
            End If
        End Set
    End Property
    Public Property Fax_Phone As String
        Get
            Return m_Fax_Phone
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax_Phone) Then
                m_Fax_Phone = value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(value) Then
                m_Fax_Phone = value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fax_Phone) AndAlso Not value.Equals(m_Fax_Phone) Then
                m_Fax_Phone = value
                NotifyPropertyChanged("Fax_Phone")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Because the compare is ordinal and case-sensitive, changing only the letter case of an
    ''' address counts as a change and notifies.
    ''' </summary>
    Public Property Email_TX As String
        Get
            Return m_Email_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Email_TX) Then
                m_Email_TX = value
                NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(m_Email_TX) And String.IsNullOrEmpty(value) Then
                m_Email_TX = value
                NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Email_TX) AndAlso Not value.Equals(m_Email_TX) Then
                m_Email_TX = value
                NotifyPropertyChanged("Email_TX")
            End If
        End Set
    End Property
    Public Property Web_TX As String
        Get
            Return m_Web_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_TX) Then
                m_Web_TX = value
                NotifyPropertyChanged("Web_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_TX) And String.IsNullOrEmpty(value) Then
                m_Web_TX = value
                NotifyPropertyChanged("Web_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_TX) AndAlso Not value.Equals(m_Web_TX) Then
                m_Web_TX = value
                NotifyPropertyChanged("Web_TX")
            End If
        End Set
    End Property
    Public Property Mfg_Type_CD As String
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Type_CD) Then
                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Type_CD) AndAlso Not value.Equals(m_Mfg_Type_CD) Then
                m_Mfg_Type_CD = value
                NotifyPropertyChanged("Mfg_Type_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Name_TX is separate from Vendor_Name_TX, and neither setter reads or updates the other.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This follows the same rules as Vendor_ID, including equal values at a different scale
    ''' raising nothing.
    ''' </summary>
    Public Property Default_Terms_ID As Decimal?
        Get
            If Not m_Default_Terms_ID.HasValue Then Return Nothing
            Return m_Default_Terms_ID.Value
        End Get
        Set(value As Decimal?)
            ' Example: stored Nothing with value 30 takes this branch, stores 30 and notifies.
            ' Assigning Nothing afterwards takes the next branch, clears the field and notifies
            ' again.
            If value.HasValue And Not m_Default_Terms_ID.HasValue Then
                m_Default_Terms_ID = value
                NotifyPropertyChanged("Default_Terms_ID")
            ElseIf m_Default_Terms_ID.HasValue And Not value.HasValue Then
                m_Default_Terms_ID = value
                NotifyPropertyChanged("Default_Terms_ID")
            ElseIf value.HasValue AndAlso m_Default_Terms_ID.HasValue AndAlso Not value.Equals(m_Default_Terms_ID) Then
                m_Default_Terms_ID = value
                NotifyPropertyChanged("Default_Terms_ID")
            End If
        End Set
    End Property
    Public Property Address_ID As Decimal?
        Get
            If Not m_Address_ID.HasValue Then Return Nothing
            Return m_Address_ID.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Address_ID.HasValue Then
                m_Address_ID = value
                NotifyPropertyChanged("Address_ID")
            ElseIf m_Address_ID.HasValue And Not value.HasValue Then
                m_Address_ID = value
                NotifyPropertyChanged("Address_ID")
            ElseIf value.HasValue AndAlso m_Address_ID.HasValue AndAlso Not value.Equals(m_Address_ID) Then
                m_Address_ID = value
                NotifyPropertyChanged("Address_ID")
            End If
        End Set
    End Property
    Public Property Vendor_Account_TX As String
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Account_TX) Then
                m_Vendor_Account_TX = value
                NotifyPropertyChanged("Vendor_Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Account_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Account_TX = value
                NotifyPropertyChanged("Vendor_Account_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Account_TX) AndAlso Not value.Equals(m_Vendor_Account_TX) Then
                m_Vendor_Account_TX = value
                NotifyPropertyChanged("Vendor_Account_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This ID is text, so "007" and "7" are different values here. That is unlike the Decimal?
    ''' IDs, where 7 and 7.0 compare equal.
    ''' </summary>
    Public Property Accounting_Link_ID As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not value.Equals(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: a date assigned over an empty field takes this branch and notifies. The same date
    ''' assigned again matches no branch. Nothing assigned then takes the second branch, clears the
    ''' field and notifies.
    ''' </summary>
    Public Property Last_Sync_DT As Date?
        Get
            If Not m_Last_Sync_DT.HasValue Then Return Nothing
            Return m_Last_Sync_DT.Value
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Last_Sync_DT.HasValue Then
                m_Last_Sync_DT = value
                NotifyPropertyChanged("Last_Sync_DT")
            ElseIf m_Last_Sync_DT.HasValue And Not value.HasValue Then
                m_Last_Sync_DT = value
                NotifyPropertyChanged("Last_Sync_DT")
            ElseIf value.HasValue AndAlso m_Last_Sync_DT.HasValue AndAlso Not value.Equals(m_Last_Sync_DT) Then
                m_Last_Sync_DT = value
                NotifyPropertyChanged("Last_Sync_DT")
            End If
        End Set
    End Property
    Public Property Import_Username_TX As String
        Get
            Return m_Import_Username_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Import_Username_TX) Then
                m_Import_Username_TX = value
                NotifyPropertyChanged("Import_Username_TX")
            ElseIf Not String.IsNullOrEmpty(m_Import_Username_TX) And String.IsNullOrEmpty(value) Then
                m_Import_Username_TX = value
                NotifyPropertyChanged("Import_Username_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Import_Username_TX) AndAlso Not value.Equals(m_Import_Username_TX) Then
                m_Import_Username_TX = value
                NotifyPropertyChanged("Import_Username_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This value is copied as-is into the Old and Org fields and into clones, like every other
    ''' string field.
    ''' </summary>
    Public Property Import_Password_TX As String
        Get
            Return m_Import_Password_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Import_Password_TX) Then
                m_Import_Password_TX = value
                NotifyPropertyChanged("Import_Password_TX")
            ElseIf Not String.IsNullOrEmpty(m_Import_Password_TX) And String.IsNullOrEmpty(value) Then
                m_Import_Password_TX = value
                NotifyPropertyChanged("Import_Password_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Import_Password_TX) AndAlso Not value.Equals(m_Import_Password_TX) Then
                m_Import_Password_TX = value
                NotifyPropertyChanged("Import_Password_TX")
            End If
        End Set
    End Property
    Public Property Import_Code_TX As String
        Get
            Return m_Import_Code_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Import_Code_TX) Then
                m_Import_Code_TX = value
                NotifyPropertyChanged("Import_Code_TX")
            ElseIf Not String.IsNullOrEmpty(m_Import_Code_TX) And String.IsNullOrEmpty(value) Then
                m_Import_Code_TX = value
                NotifyPropertyChanged("Import_Code_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Import_Code_TX) AndAlso Not value.Equals(m_Import_Code_TX) Then
                m_Import_Code_TX = value
                NotifyPropertyChanged("Import_Code_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' This follows the same rules as Vendor_ID. It is kept separately from Vendor_ID and is not
    ''' checked against it here.
    ''' </summary>
    Public Property Default_PayTo_Vendor_ID As Decimal?
        Get
            If Not m_Default_PayTo_Vendor_ID.HasValue Then Return Nothing
            Return m_Default_PayTo_Vendor_ID.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Default_PayTo_Vendor_ID.HasValue Then
                m_Default_PayTo_Vendor_ID = value
                NotifyPropertyChanged("Default_PayTo_Vendor_ID")
            ElseIf m_Default_PayTo_Vendor_ID.HasValue And Not value.HasValue Then
                m_Default_PayTo_Vendor_ID = value
                NotifyPropertyChanged("Default_PayTo_Vendor_ID")
            ElseIf value.HasValue AndAlso m_Default_PayTo_Vendor_ID.HasValue AndAlso Not value.Equals(m_Default_PayTo_Vendor_ID) Then
                m_Default_PayTo_Vendor_ID = value
                NotifyPropertyChanged("Default_PayTo_Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original property returns the value as of the last AcceptChanges, not as of BeginEdit.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_ID As Decimal?
        Get
            ' This reads Nothing until AcceptChanges has run at least once on this record. That
            ' includes a record built by the long constructor with every field filled.
            Return m_OrgVendor_ID
        End Get
    End Property
    ''' <summary>
    ''' Comparing this with Vendor_Name_TX through String.Equals reports a difference between
    ''' Nothing and "", which the setters treat as the same value. A change check that must agree
    ''' with the setters has to treat the two as equal.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_YN As String
        Get
            Return m_OrgVendor_YN
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_YN As String
        Get
            Return m_OrgMfg_YN
        End Get
    End Property
    Public ReadOnly Property OriginalNotes_TX As String
        Get
            Return m_OrgNotes_TX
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
    Public ReadOnly Property OriginalAddress_TX As String
        Get
            Return m_OrgAddress_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCity_TX As String
        Get
            Return m_OrgCity_TX
        End Get
    End Property
    Public ReadOnly Property OriginalState_TX As String
        Get
            Return m_OrgState_TX
        End Get
    End Property
    Public ReadOnly Property OriginalZip_TX As String
        Get
            Return m_OrgZip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCountry_TX As String
        Get
            Return m_OrgCountry_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Address_CD As String
        Get
            Return m_OrgRef_Address_CD
        End Get
    End Property
    Public ReadOnly Property OriginalHome_Phone As String
        Get
            Return m_OrgHome_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalCell_Phone As String
        Get
            Return m_OrgCell_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalFax_Phone As String
        Get
            Return m_OrgFax_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalEmail_TX As String
        Get
            Return m_OrgEmail_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_TX As String
        Get
            Return m_OrgWeb_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Type_CD As String
        Get
            Return m_OrgMfg_Type_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Terms_ID As Decimal?
        Get
            Return m_OrgDefault_Terms_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_ID As Decimal?
        Get
            Return m_OrgAddress_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Account_TX As String
        Get
            Return m_OrgVendor_Account_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAccounting_Link_ID As String
        Get
            Return m_OrgAccounting_Link_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Sync_DT As Date?
        Get
            Return m_OrgLast_Sync_DT
        End Get
    End Property
    Public ReadOnly Property OriginalImport_Username_TX As String
        Get
            Return m_OrgImport_Username_TX
        End Get
    End Property
    Public ReadOnly Property OriginalImport_Password_TX As String
        Get
            Return m_OrgImport_Password_TX
        End Get
    End Property
    Public ReadOnly Property OriginalImport_Code_TX As String
        Get
            Return m_OrgImport_Code_TX
        End Get
    End Property
    ''' <summary>
    ''' This class raises no PropertyChanged notice for any Original property, so views bound to
    ''' them are not refreshed when AcceptChanges moves the baseline.
    ''' </summary>
    Public ReadOnly Property OriginalDefault_PayTo_Vendor_ID As Decimal?
        Get
            Return m_OrgDefault_PayTo_Vendor_ID
        End Get
    End Property


    ' PkID used for identifying the lookup object for collections (this should be overriden for each Class)
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' This reads the live Vendor_ID, so changing Vendor_ID changes the key by which a
            ' collection finds this record. It is Nothing until an ID is set.
            Return Vendor_ID
        End Get
    End Property

    ''' <summary>
    ''' The copy reads through the getters, so it takes the current values, not the Old or Original
    ''' ones. The clone carries the same Vendor_ID, so its PkId equals this record's.
    ''' </summary>
    Public Function GetClone() As LocalVendors
        ' Values are copied through the property setters, so the clone raises a PropertyChanged
        ' notice for each value that differs from its starting state. With the setter rules above,
        ' an empty string is copied only where the clone's field counts as different. The clone
        ' gets no ParentList and no Org or Old values from this record.
        Return New LocalVendors With {.Vendor_ID = Vendor_ID, .Vendor_Name_TX = Vendor_Name_TX, .Vendor_YN = Vendor_YN, .Mfg_YN = Mfg_YN, .Notes_TX = Notes_TX, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Address_TX = Address_TX, .City_TX = City_TX, .State_TX = State_TX, .Zip_TX = Zip_TX, .Country_TX = Country_TX, .Ref_Address_CD = Ref_Address_CD, .Home_Phone = Home_Phone, .Cell_Phone = Cell_Phone, .Fax_Phone = Fax_Phone, .Email_TX = Email_TX, .Web_TX = Web_TX, .Mfg_Type_CD = Mfg_Type_CD, .Name_TX = Name_TX, .Default_Terms_ID = Default_Terms_ID, .Address_ID = Address_ID, .Vendor_Account_TX = Vendor_Account_TX, .Accounting_Link_ID = Accounting_Link_ID, .Last_Sync_DT = Last_Sync_DT, .Import_Username_TX = Import_Username_TX, .Import_Password_TX = Import_Password_TX, .Import_Code_TX = Import_Code_TX, .Default_PayTo_Vendor_ID = Default_PayTo_Vendor_ID}
    End Function
End Class
