' Holds one warehouse record as an editable object with three parallel copies of every column. The
' live values sit behind the public properties. An Old snapshot is taken by BeginEdit and put back
' by CancelEdit. An Org baseline is refreshed by AcceptChanges and exposed through the read-only
' Original properties. Each setter stores a value and raises NotifyPropertyChanged only when the
' value really differs, and string setters treat Nothing and an empty string as equal. The object
' takes its database connections from the LocalWarehouseCollection assigned as ParentList, and
' GetClone copies the live values into a new instance through the same setters.
Imports System.Collections.Generic
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports GalriVik
Imports System.Runtime.InteropServices


''' <summary>
''' Derives from BaseBizDataObject and implements its overridable AcceptChanges, BeginEdit,
''' CancelEdit and PkId over the same 23 columns. Adding a column means adding it to the live, Old
''' and Org field sets, to both constructors' paths, to all three of those methods and to GetClone,
''' or that column silently drops out of edit rollback, baselining or cloning.
''' </summary>
Public Class LocalWarehouse
    Inherits BaseBizDataObject

#Region " Member Variables "

	''' <summary>
	''' Live column values read and written by every public property. For the Decimal? and Date?
	''' fields, an empty nullable stands for a database null. The string fields can hold either
	''' Nothing or an empty string, depending on what was last assigned.
	''' </summary>
	Private m_Warehouse_ID As Decimal?
    Private m_Warehouse_Name_TX As String
	Private m_Warehouse_Address_ID As Decimal?
	Private m_Warehouse_Phone_ID As Decimal?
	Private m_Warehouse_Fax_ID As Decimal?
	Private m_Directions_TX As String
    Private m_Notes_TX As String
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
    Private m_Phone_TX As String
    Private m_Fax As String
	Private m_Default_Warehouse_Location_ID As Decimal?
	Private m_Accounting_Dept_ID As Decimal?
	Private m_Account_Set_ID As Decimal?
	Private m_Warehouse_Mailing_Name_TX As String
	''' <summary>
	''' Old copies are written only by BeginEdit and read only by CancelEdit. They therefore hold
	''' the values from the start of the open edit, and they are stale whenever no edit is open.
	''' </summary>
	Private m_OldWarehouse_ID As Decimal?
    Private m_OldWarehouse_Name_TX As String
	Private m_OldWarehouse_Address_ID As Decimal?
	Private m_OldWarehouse_Phone_ID As Decimal?
	Private m_OldWarehouse_Fax_ID As Decimal?
	Private m_OldDirections_TX As String
    Private m_OldNotes_TX As String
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
    Private m_OldPhone_TX As String
    Private m_OldFax As String
	Private m_OldDefault_Warehouse_Location_ID As Decimal?
	Private m_OldAccounting_Dept_ID As Decimal?
	Private m_OldAccount_Set_ID As Decimal?
	Private m_OldWarehouse_Mailing_Name_TX As String
    ''' <summary>
    ''' Org copies are written only by AcceptChanges and read only by the Original properties. The
    ''' parameterized constructor does not set them itself, so after it the Original values read
    ''' Nothing until AcceptChanges runs on that instance.
    ''' </summary>
    Private m_OrgWarehouse_ID As Decimal?
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgWarehouse_Address_ID As Decimal?
    Private m_OrgWarehouse_Phone_ID As Decimal?
    Private m_OrgWarehouse_Fax_ID As Decimal?
    Private m_OrgDirections_TX As String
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
    Private m_OrgPhone_TX As String
    Private m_OrgFax As String
    Private m_OrgDefault_Warehouse_Location_ID As Decimal?
    Private m_OrgAccounting_Dept_ID As Decimal?
    Private m_OrgAccount_Set_ID As Decimal?
    Private m_OrgWarehouse_Mailing_Name_TX As String
#End Region

''' <summary>
''' Friend, so code elsewhere in this assembly can assign the list directly and bypass the
''' ParentList setter, which also copies the list's connections. CancelEdit reads this field to
''' remove an object flagged by m_NewObject from its list.
''' </summary>
Friend m_ParentList As LocalWarehouseCollection

#Region " Constructors "

    ''' <summary>
    ''' Runs LoadNew after the base constructor. GetClone builds its copy through this constructor,
    ''' so whatever LoadNew leaves in the fields is the starting state that the clone's setters
    ''' compare against.
    ''' </summary>
    Public Sub New()
        MyBase.New()
		LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns each argument straight to its live field. It does not call LoadNew and raises no
    ''' NotifyPropertyChanged. The Old and Org copies stay unset, so Original values stay Nothing
    ''' until AcceptChanges is called.
    ''' </summary>
    Public Sub New( _
           ByVal nWarehouse_ID As Decimal?,  _
           ByVal nWarehouse_Name_TX As String,  _
           ByVal nWarehouse_Address_ID As Decimal?,  _
           ByVal nWarehouse_Phone_ID As Decimal?,  _
           ByVal nWarehouse_Fax_ID As Decimal?,  _
           ByVal nDirections_TX As String,  _
           ByVal nNotes_TX As String,  _
           ByVal nCreat_DT As Date?,  _
           ByVal nCreat_BY As String,  _
           ByVal nMod_DT As Date?,  _
           ByVal nMod_BY As String,  _
           ByVal nActiv_YN As String,  _
           ByVal nAddress_TX As String,  _
           ByVal nCity_TX As String,  _
           ByVal nState_TX As String,  _
           ByVal nZip_TX As String,  _
           ByVal nCountry_TX As String,  _
           ByVal nPhone_TX As String,  _
           ByVal nFax As String,  _
           ByVal nDefault_Warehouse_Location_ID As Decimal?,  _
           ByVal nAccounting_Dept_ID As Decimal?,  _
           ByVal nAccount_Set_ID As Decimal?,  _
           ByVal nWarehouse_Mailing_Name_TX As String)
		MyBase.New()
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

    End Sub

    ''' <summary>
    ''' Assigning a list also pushes its DBConn and LocalDBConn into this object, so set it before
    ''' any database work. The value must not be Nothing, because the setter reads both connection
    ''' properties from it.
    ''' </summary>
    Public Property ParentList() As LocalWarehouseCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As LocalWarehouseCollection)
            m_ParentList = value
            SetDBConn(value.DBConn)
            LocalSetDBConn(value.LocalDBConn)
        End Set
    End Property

#End Region

#Region " Methods "

	''' <summary>
	''' Makes the current values the new baseline by copying every live field into its Org field,
	''' then runs the base AcceptChanges last. Example: a name changed from A to B reports
	''' OriginalWarehouse_Name_TX as A while the last baseline saw A, and as B once this runs.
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
        MyBase.AcceptChanges()
	End Sub

    ''' <summary>
    ''' Snapshots the live values into the Old fields only when no edit is open, so repeated
    ''' BeginEdit calls keep the first snapshot. Example: with name A, call BeginEdit, set B, call
    ''' BeginEdit again, set C, then CancelEdit, and the name returns to A, not B.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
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
        End If
        ' Set outside the If, so the flag is true after every call, including a repeated one that
        ' skipped the snapshot.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the Old snapshot only when an edit is open. The values are written to the fields
    ''' directly rather than through the setters, so no NotifyPropertyChanged is raised for any
    ''' restored column.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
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

        End If

        ' Runs whether or not an edit was open. An object flagged by m_NewObject that has a parent
        ' list is taken out of that list, so cancelling discards it from the collection as well as
        ' rolling back its values.
        If m_NewObject And (Not m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot instead of keeping this one.
        m_Editing = False

    End Sub

	''' <summary>
	''' Returns Nothing when the field is empty, otherwise a new nullable wrapping the same value,
	''' which gives the same result as returning the field. The setter stores and notifies in three
	''' cases only: empty to value, value to empty, or value to a different value. Example: 5 to 5
	''' raises nothing, while 5 to 7 raises Warehouse_ID once.
	''' </summary>
	Public Property Warehouse_ID() As Decimal?
        Get
            If Not m_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Decimal equality is numeric, so assigning 5.00 over a stored 5.0 counts as
            ' unchanged. The field keeps 5.0 with its original scale and no event is raised.
            If Value.HasValue And Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue _
                    AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID)  Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
	End Property

    ''' <summary>
    ''' Nothing and an empty string count as the same value here, so Nothing to empty, or empty to
    ''' Nothing, is ignored and the old one is kept. A change from one non-empty text to another
    ''' uses case-sensitive ordinal Equals, so A to a stores and notifies.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(Value) Then
                ' Stores the argument exactly as passed, so after clearing, the field may hold an
                ' empty string rather than Nothing.
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value)  _
                    AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not Value.Equals(m_Warehouse_Name_TX) Then
                ' Value.Equals is reached only after Value is known to be non-empty, because
                ' AndAlso stops at the first false test, so Equals is never called on Nothing.
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
	End Property

	''' <summary>
	''' Uses the same three-case change test as Warehouse_ID. Clearing it stores an empty nullable
	''' and raises Warehouse_Address_ID.
	''' </summary>
	Public Property Warehouse_Address_ID() As Decimal?
        Get
            If Not m_Warehouse_Address_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_Address_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Warehouse_Address_ID.HasValue Then
                m_Warehouse_Address_ID = Value
                NotifyPropertyChanged("Warehouse_Address_ID")
            ElseIf m_Warehouse_Address_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_Address_ID = Value
                NotifyPropertyChanged("Warehouse_Address_ID")
            ElseIf Value.HasValue _
                    AndAlso m_Warehouse_Address_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_Address_ID)  Then
                m_Warehouse_Address_ID = Value
                NotifyPropertyChanged("Warehouse_Address_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Uses the same three-case change test. Example: 12 to empty raises Warehouse_Phone_ID, and
	''' empty to empty raises nothing.
	''' </summary>
	Public Property Warehouse_Phone_ID() As Decimal?
        Get
            If Not m_Warehouse_Phone_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_Phone_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Warehouse_Phone_ID.HasValue Then
                m_Warehouse_Phone_ID = Value
                NotifyPropertyChanged("Warehouse_Phone_ID")
            ElseIf m_Warehouse_Phone_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_Phone_ID = Value
                NotifyPropertyChanged("Warehouse_Phone_ID")
            ElseIf Value.HasValue _
                    AndAlso m_Warehouse_Phone_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_Phone_ID)  Then
                m_Warehouse_Phone_ID = Value
                NotifyPropertyChanged("Warehouse_Phone_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Uses the same three-case change test, with the same numeric Decimal comparison, so 3 and 3.0
	''' count as equal.
	''' </summary>
	Public Property Warehouse_Fax_ID() As Decimal?
        Get
            If Not m_Warehouse_Fax_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Warehouse_Fax_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Warehouse_Fax_ID.HasValue Then
                m_Warehouse_Fax_ID = Value
                NotifyPropertyChanged("Warehouse_Fax_ID")
            ElseIf m_Warehouse_Fax_ID.HasValue And Not Value.HasValue Then
                m_Warehouse_Fax_ID = Value
                NotifyPropertyChanged("Warehouse_Fax_ID")
            ElseIf Value.HasValue _
                    AndAlso m_Warehouse_Fax_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_Fax_ID)  Then
                m_Warehouse_Fax_ID = Value
                NotifyPropertyChanged("Warehouse_Fax_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Follows the same rule as Warehouse_Name_TX, so moving between Nothing and an empty string
	''' raises nothing, while any visible edit, even a single added space, notifies.
	''' </summary>
	Public Property Directions_TX() As String
        Get
            Return m_Directions_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Directions_TX) Then
                m_Directions_TX = Value
                NotifyPropertyChanged("Directions_TX")
            ElseIf Not String.IsNullOrEmpty(m_Directions_TX) And String.IsNullOrEmpty(Value) Then
                m_Directions_TX = Value
                NotifyPropertyChanged("Directions_TX")
            ElseIf Not String.IsNullOrEmpty(Value)  _
                    AndAlso Not String.IsNullOrEmpty(m_Directions_TX) AndAlso Not Value.Equals(m_Directions_TX) Then
                m_Directions_TX = Value
                NotifyPropertyChanged("Directions_TX")
            End If
        End Set
	End Property

	''' <summary>
	''' Uses the same null-equals-empty test. Text that differs only by letter case is still stored
	''' and raises Notes_TX.
	''' </summary>
	Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(Value) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            ElseIf Not String.IsNullOrEmpty(Value)  _
                    AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso Not Value.Equals(m_Notes_TX) Then
                m_Notes_TX = Value
                NotifyPropertyChanged("Notes_TX")
            End If
        End Set
	End Property

	''' <summary>
	''' Date equality compares the full tick count, so two times that differ by one millisecond
	''' still count as a change and raise Creat_DT. An identical Date raises nothing.
	''' </summary>
	Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue _
                    AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)  Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
	End Property

	''' <summary>
	''' Follows the same string rule as the other text columns, so an empty argument over a
	''' non-empty name is stored and notifies.
	''' </summary>
	Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value)  _
                    AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
	End Property

    ''' <summary>
    ''' Uses the same three-case test as Creat_DT. Setting the same Date twice raises Mod_DT only
    ''' the first time.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue _
                    AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rule. Example: Nothing then an empty string raises nothing, and an
    ''' empty string then a non-empty name raises Mod_BY once.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The comparison is case-sensitive, so changing the stored text from y to Y counts as a change
    ''' and raises Activ_YN.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-equals-empty string rule as the other text columns.
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Address_TX) AndAlso Not Value.Equals(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same rule. Assigning the text already stored is skipped without an event.
    ''' </summary>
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
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_City_TX) AndAlso Not Value.Equals(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same rule. Clearing the field stores the empty argument exactly as passed.
    ''' </summary>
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
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_State_TX) AndAlso Not Value.Equals(m_State_TX) Then
                m_State_TX = Value
                NotifyPropertyChanged("State_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Treated as plain text, so leading zeros and spacing take part in the comparison.
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(Value) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Zip_TX) AndAlso Not Value.Equals(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same rule as the other text columns. Only an actual difference raises Country_TX.
    ''' </summary>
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
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Country_TX) AndAlso Not Value.Equals(m_Country_TX) Then
                m_Country_TX = Value
                NotifyPropertyChanged("Country_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A text column kept separately from the numeric Warehouse_Phone_ID. Neither setter touches
    ''' the other field.
    ''' </summary>
    Public Property Phone_TX() As String
        Get
            Return m_Phone_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Phone_TX) Then
                m_Phone_TX = Value
                NotifyPropertyChanged("Phone_TX")
            ElseIf Not String.IsNullOrEmpty(m_Phone_TX) And String.IsNullOrEmpty(Value) Then
                m_Phone_TX = Value
                NotifyPropertyChanged("Phone_TX")
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Phone_TX) AndAlso Not Value.Equals(m_Phone_TX) Then
                m_Phone_TX = Value
                NotifyPropertyChanged("Phone_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A text column kept separately from the numeric Warehouse_Fax_ID. Setting one never changes
    ''' or notifies the other.
    ''' </summary>
    Public Property Fax() As String
        Get
            Return m_Fax
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fax) Then
                m_Fax = Value
                NotifyPropertyChanged("Fax")
            ElseIf Not String.IsNullOrEmpty(m_Fax) And String.IsNullOrEmpty(Value) Then
                m_Fax = Value
                NotifyPropertyChanged("Fax")
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Fax) AndAlso Not Value.Equals(m_Fax) Then
                m_Fax = Value
                NotifyPropertyChanged("Fax")
            End If
        End Set
    End Property

	''' <summary>
	''' Uses the same three-case nullable test. Empty to 4 and 4 to empty each raise
	''' Default_Warehouse_Location_ID once.
	''' </summary>
	Public Property Default_Warehouse_Location_ID() As Decimal?
        Get
            If Not m_Default_Warehouse_Location_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Default_Warehouse_Location_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Default_Warehouse_Location_ID.HasValue Then
                m_Default_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            ElseIf m_Default_Warehouse_Location_ID.HasValue And Not Value.HasValue Then
                m_Default_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            ElseIf Value.HasValue _
                    AndAlso m_Default_Warehouse_Location_ID.HasValue AndAlso Not Value.Equals(m_Default_Warehouse_Location_ID)  Then
                m_Default_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Default_Warehouse_Location_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Uses the same three-case nullable test as the other ID columns.
	''' </summary>
	Public Property Accounting_Dept_ID() As Decimal?
        Get
            If Not m_Accounting_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Accounting_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Accounting_Dept_ID.HasValue Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf m_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf Value.HasValue _
                    AndAlso m_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Dept_ID)  Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Uses the same three-case nullable test, comparing Decimals numerically.
	''' </summary>
	Public Property Account_Set_ID() As Decimal?
        Get
            If Not m_Account_Set_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Account_Set_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Account_Set_ID.HasValue Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf m_Account_Set_ID.HasValue And Not Value.HasValue Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf Value.HasValue _
                    AndAlso m_Account_Set_ID.HasValue AndAlso Not Value.Equals(m_Account_Set_ID)  Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            End If
        End Set
	End Property

	''' <summary>
	''' Uses the same string rule. Text differing only in case, such as North and north, counts as a
	''' change.
	''' </summary>
	Public Property Warehouse_Mailing_Name_TX() As String
        Get
            Return m_Warehouse_Mailing_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Warehouse_Mailing_Name_TX) Then
                m_Warehouse_Mailing_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Mailing_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Mailing_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Warehouse_Mailing_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Mailing_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) _
                    AndAlso Not String.IsNullOrEmpty(m_Warehouse_Mailing_Name_TX) AndAlso Not Value.Equals(m_Warehouse_Mailing_Name_TX)  Then
                m_Warehouse_Mailing_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Mailing_Name_TX")
            End If
        End Set
	End Property

    ''' <summary>
    ''' Read-only views of the Org baseline. Since there are no setters, only AcceptChanges moves
    ''' these values, and BeginEdit and CancelEdit never touch them.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_ID() As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Address_ID() As Decimal?
        Get
            Return m_OrgWarehouse_Address_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Phone_ID() As Decimal?
        Get
            Return m_OrgWarehouse_Phone_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Fax_ID() As Decimal?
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

    ''' <summary>
    ''' Returns the Org copy of the creation date. It stays Nothing on a parameter-built instance
    ''' until AcceptChanges first runs.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Date?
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

    Public ReadOnly Property OriginalFax() As String
        Get
            Return m_OrgFax
        End Get
    End Property

    ''' <summary>
    ''' Reads the baseline that the last AcceptChanges copied from Default_Warehouse_Location_ID.
    ''' </summary>
    Public ReadOnly Property OriginalDefault_Warehouse_Location_ID() As Decimal?
        Get
            Return m_OrgDefault_Warehouse_Location_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Dept_ID() As Decimal?
        Get
            Return m_OrgAccounting_Dept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccount_Set_ID() As Decimal?
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property

    ''' <summary>
    ''' The last of the Original properties. Each one mirrors its live column as of the last
    ''' AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_Mailing_Name_TX() As String
        Get
            Return m_OrgWarehouse_Mailing_Name_TX
        End Get
    End Property


    ''' <summary>
    ''' Returns Warehouse_ID as an Object. A nullable with no value boxes to Nothing, so an object
    ''' without an ID reports a Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Warehouse_ID
        End Get
    End Property

    ''' <summary>
    ''' Builds the copy with the parameterless constructor, so LoadNew runs first, then assigns each
    ''' value through its public setter, which may raise NotifyPropertyChanged on the new object.
    ''' Only live values are copied: ParentList, the Old and Org copies and the edit flag are not.
    ''' Because setters skip changes between Nothing and empty, an empty source string is carried
    ''' over only when the new object's field is non-empty.
    ''' </summary>
    Function GetClone() As LocalWarehouse
        Return New LocalWarehouse With {
            .Warehouse_ID = Me.Warehouse_ID,
            .Warehouse_Name_TX = Me.Warehouse_Name_TX,
            .Warehouse_Address_ID = Me.Warehouse_Address_ID,
            .Warehouse_Phone_ID = Me.Warehouse_Phone_ID,
            .Warehouse_Fax_ID = Me.Warehouse_Fax_ID,
            .Directions_TX = Me.Directions_TX,
            .Notes_TX = Me.Notes_TX,
            .Creat_DT = Me.Creat_DT,
            .Creat_BY = Me.Creat_BY,
            .Mod_DT = Me.Mod_DT,
            .Mod_BY = Me.Mod_BY,
            .Activ_YN = Me.Activ_YN,
            .Address_TX = Me.Address_TX,
            .City_TX = Me.City_TX,
            .State_TX = Me.State_TX,
            .Zip_TX = Me.Zip_TX,
            .Country_TX = Me.Country_TX,
            .Phone_TX = Me.Phone_TX,
            .Fax = Me.Fax,
            .Default_Warehouse_Location_ID = Me.Default_Warehouse_Location_ID,
            .Accounting_Dept_ID = Me.Accounting_Dept_ID,
            .Account_Set_ID = Me.Account_Set_ID,
            .Warehouse_Mailing_Name_TX = Me.Warehouse_Mailing_Name_TX
        }
    End Function

#End Region

End Class
