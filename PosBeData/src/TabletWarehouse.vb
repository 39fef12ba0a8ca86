''' <summary>
''' Holds one warehouse record as editable current values plus two snapshots: BeginEdit fills one so
''' that CancelEdit can roll back, and AcceptChanges fills the other, which the Original* properties
''' return. LoadDataFromDto brings in values from a PosCommon.dtoTabletWarehouse through the
''' change-detecting setters and, by default, accepts them. GetDto goes the other way, building a
''' fresh dto with insert and change flags. Each setter stores a value and calls
''' NotifyPropertyChanged only when the value really differs. If ParentList is set, a new object
''' drops out of that collection when its edit is cancelled.
''' </summary>
Public Class TabletWarehouse
    Inherits GalriVik.BaseBizDataObject

    'The following are copies of the values being used by the object
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' The dto last loaded by LoadDataFromDto or last built by GetDto. GetDto replaces it with a
    ''' new instance on every call, so a reference taken earlier no longer matches this field
    ''' afterwards.
    ''' </summary>
    Dim m_Dto As PosCommon.dtoTabletWarehouse
    ''' <summary>
    ''' Current values. The property setters, CancelEdit and the value constructor write these
    ''' fields; GetDto and GetClone read them back through the property getters.
    ''' </summary>
    Dim m_Warehouse_ID As Nullable(Of Decimal)
    Dim m_Warehouse_Name_TX As String
    Dim m_Warehouse_Address_ID As Nullable(Of Decimal)
    Dim m_Warehouse_Phone_ID As Nullable(Of Decimal)
    Dim m_Warehouse_Fax_ID As Nullable(Of Decimal)
    Dim m_Directions_TX As String
    Dim m_Notes_TX As String
    Dim m_Creat_DT As Nullable(Of Date)
    Dim m_Creat_BY As String
    Dim m_Mod_DT As Nullable(Of Date)
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String
    Dim m_Address_TX As String
    Dim m_City_TX As String
    Dim m_State_TX As String
    Dim m_Zip_TX As String
    Dim m_Country_TX As String
    Dim m_Phone_TX As String
    Dim m_Fax As String
    Dim m_Default_Warehouse_Location_ID As Nullable(Of Decimal)
    Dim m_Accounting_Dept_ID As Nullable(Of Decimal)
    Dim m_Account_Set_ID As Nullable(Of Decimal)
    Dim m_Warehouse_Mailing_Name_TX As String
    ''' <summary>
    ''' Old values are the snapshot BeginEdit takes when no edit is open, and CancelEdit copies them
    ''' back. They hold only their defaults until the first BeginEdit.
    ''' </summary>
    Dim m_OldWarehouse_ID As Nullable(Of Decimal)
    Dim m_OldWarehouse_Name_TX As String
    Dim m_OldWarehouse_Address_ID As Nullable(Of Decimal)
    Dim m_OldWarehouse_Phone_ID As Nullable(Of Decimal)
    Dim m_OldWarehouse_Fax_ID As Nullable(Of Decimal)
    Dim m_OldDirections_TX As String
    Dim m_OldNotes_TX As String
    Dim m_OldCreat_DT As Nullable(Of Date)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As Nullable(Of Date)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldAddress_TX As String
    Dim m_OldCity_TX As String
    Dim m_OldState_TX As String
    Dim m_OldZip_TX As String
    Dim m_OldCountry_TX As String
    Dim m_OldPhone_TX As String
    Dim m_OldFax As String
    Dim m_OldDefault_Warehouse_Location_ID As Nullable(Of Decimal)
    Dim m_OldAccounting_Dept_ID As Nullable(Of Decimal)
    Dim m_OldAccount_Set_ID As Nullable(Of Decimal)
    Dim m_OldWarehouse_Mailing_Name_TX As String
    ''' <summary>
    ''' Original values are the snapshot AcceptChanges takes, returned by the Original* properties.
    ''' Until AcceptChanges runs they keep their default of Nothing, and later edits or CancelEdit
    ''' leave them untouched.
    ''' </summary>
    Dim m_OrgWarehouse_ID As Nullable(Of Decimal)
    Dim m_OrgWarehouse_Name_TX As String
    Dim m_OrgWarehouse_Address_ID As Nullable(Of Decimal)
    Dim m_OrgWarehouse_Phone_ID As Nullable(Of Decimal)
    Dim m_OrgWarehouse_Fax_ID As Nullable(Of Decimal)
    Dim m_OrgDirections_TX As String
    Dim m_OrgNotes_TX As String
    Dim m_OrgCreat_DT As Nullable(Of Date)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As Nullable(Of Date)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgAddress_TX As String
    Dim m_OrgCity_TX As String
    Dim m_OrgState_TX As String
    Dim m_OrgZip_TX As String
    Dim m_OrgCountry_TX As String
    Dim m_OrgPhone_TX As String
    Dim m_OrgFax As String
    Dim m_OrgDefault_Warehouse_Location_ID As Nullable(Of Decimal)
    Dim m_OrgAccounting_Dept_ID As Nullable(Of Decimal)
    Dim m_OrgAccount_Set_ID As Nullable(Of Decimal)
    Dim m_OrgWarehouse_Mailing_Name_TX As String

    ''' <summary>
    ''' Friend access lets code in the same assembly set this without going through ParentList.
    ''' CancelEdit removes the object from whatever list this refers to, so it must point at the
    ''' collection that really holds the object.
    ''' </summary>
    Friend m_ParentList As TabletWarehouseCollection
    ''' <summary>
    ''' Creates a Blank TabletWarehouse Object
    ''' </summary>
    Public Sub New()
        ' LoadNew is inherited. The parameterless constructor is the only one that calls it;
        ' GetClone also starts from it, because it creates its result with New TabletWarehouse.
        LoadNew()
    End Sub
    ''' <summary>
    ''' Creates a TabletWarehouse Object based on the supplied data
    ''' </summary>
    Public Sub New(
    ByVal nWarehouse_ID As Nullable(Of Decimal),
    ByVal nWarehouse_Name_TX As String,
    ByVal nWarehouse_Address_ID As Nullable(Of Decimal),
    ByVal nWarehouse_Phone_ID As Nullable(Of Decimal),
    ByVal nWarehouse_Fax_ID As Nullable(Of Decimal),
    ByVal nDirections_TX As String,
    ByVal nNotes_TX As String,
    ByVal nCreat_DT As Nullable(Of Date),
    ByVal nCreat_BY As String,
    ByVal nMod_DT As Nullable(Of Date),
    ByVal nMod_BY As String,
    ByVal nActiv_YN As String,
    ByVal nAddress_TX As String,
    ByVal nCity_TX As String,
    ByVal nState_TX As String,
    ByVal nZip_TX As String,
    ByVal nCountry_TX As String,
    ByVal nPhone_TX As String,
    ByVal nFax As String,
    ByVal nDefault_Warehouse_Location_ID As Nullable(Of Decimal),
    ByVal nAccounting_Dept_ID As Nullable(Of Decimal),
    ByVal nAccount_Set_ID As Nullable(Of Decimal),
    ByVal nWarehouse_Mailing_Name_TX As String
    )
        ' Fields are written directly rather than through the setters, so no change test runs and
        ' no NotifyPropertyChanged is raised. LoadNew is not called and neither snapshot is
        ' filled, so OriginalWarehouse_ID and the other Original* properties return Nothing until
        ' AcceptChanges is called.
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
    ''' Holds a reference to the TabletWarehouseCollection Class that this belongs to
    ''' </summary>
    Public Property ParentList() As TabletWarehouseCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As TabletWarehouseCollection)
            ' Assigning this only records the reference; it does not add the object to the
            ' collection or remove it from a previous one.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the Current values to the Original values. (Indicating that the current values 
    ''' have been persisted to a database, or that the object represents a current row in a database)
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Copies the Current values to the Original values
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

        ' The base AcceptChanges runs last, after every Original field already equals its current
        ' field. Afterwards, for example, Warehouse_Name_TX and OriginalWarehouse_Name_TX return
        ' the same string until the next edit.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Copies the Current values to the Old values for cancelling an editing session
    ''' </summary>
    Public Overrides Sub BeginEdit()
        'if we are already editing then calling this should change nothing
        If m_Editing = False Then
            'Copies the Current values to the Old values
            m_OldWarehouse_ID = m_Warehouse_ID
            ' Runs only when no edit is open, so a second BeginEdit keeps the first snapshot.
            ' Example: the name is "A", BeginEdit, set to "B", BeginEdit again, set to "C", then
            ' CancelEdit restores "A", not "B".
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
        ' Set after the If so the flag is True after every call. Within this class, only
        ' CancelEdit sets it back to False; the AcceptChanges override does not touch it.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Copies the Old values to the current values for cancelling an editing session
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Values are restored by writing fields directly, not through the setters, so no
        ' NotifyPropertyChanged is raised for the rolled-back values. When no edit is open, the
        ' current values are left as they are.
        If m_Editing = True Then
            'Copies the Old values to the Current values
            'NOTE:  We should remember to change anything here that might affect the validation so that we don't overwrite the errors collection
            'and that we remember that the current values may be invalid...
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
        ' This test sits outside the editing check, so a new object with a parent list is removed
        ' even when CancelEdit is called without a prior BeginEdit. m_NewObject is inherited and
        ' is not set anywhere in this class.
        If m_NewObject = True And Not m_ParentList Is Nothing Then
            'If this is a new (unsaved) object then
            'If we are canceling a new object, then remove it from its parent list, as it should disappear
            m_ParentList.Remove(Me)
        End If
        ' Closing the session means the next BeginEdit takes a fresh snapshot of whatever values
        ' are current at that moment.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Kept outside change tracking: the setter assigns without a comparison or notification, and
    ''' neither snapshot copies it. LoadDataFromDto takes it from the dto and GetDto writes it back,
    ''' so it passes through a load and save unchanged.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            ' Rebuilds the Nullable from its value, or returns Nothing when it is empty. Either
            ' way the caller gets a value-type copy, so changing the result cannot alter the
            ' stored field.
            If m_Warehouse_ID.HasValue Then
                Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' This three-way test is shared by every Nullable setter in this class: empty to a
            ' value, a value to empty, and a value to a different value. Assigning empty over
            ' empty, or an equal value, falls through with no store and no notification. The
            ' non-short-circuit And evaluates both sides, which is harmless here because HasValue
            ' cannot throw.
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

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            ' The string version of the same three-way test. Nothing and "" count as the same
            ' empty state, so assigning "" over Nothing, or Nothing over "", stores nothing and
            ' notifies nothing; the field keeps whichever empty form it already had.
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

    Public Property Warehouse_Address_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_Address_ID.HasValue Then
                Return New Nullable(Of Decimal)(m_Warehouse_Address_ID.Value)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Setting this ID does not update Address_TX, City_TX or the other address text
            ' fields; each setter stores and reports only its own field.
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

    Public Property Warehouse_Phone_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_Phone_ID.HasValue Then
                Return New Nullable(Of Decimal)(m_Warehouse_Phone_ID.Value)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Independent of Phone_TX: changing the ID leaves the phone text as it was, and the
            ' reverse is also true.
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

    Public Property Warehouse_Fax_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_Fax_ID.HasValue Then
                Return New Nullable(Of Decimal)(m_Warehouse_Fax_ID.Value)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Independent of Fax: each of the two is stored, compared and reported on its own.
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

    Public Property Directions_TX() As String
        Get
            Return m_Directions_TX
        End Get
        Set(ByVal value As String)
            ' Whitespace does not count as empty. A stored " " is a value, so assigning "" over it
            ' is stored and notified, while "" over Nothing is not.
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

    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            ' No trimming or length check is applied; the string is stored exactly as given once
            ' it passes the change test.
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

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue Then
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Date equality compares ticks only. A value that differs from the stored one solely
            ' in DateTimeKind is treated as unchanged, and the old Kind is kept.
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

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Nothing here prevents changing this after a load. A new value is stored and reported
            ' like any other field, and only AcceptChanges moves it into OriginalCreat_BY.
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

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue Then
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Not updated automatically when other properties change; it moves only when a caller
            ' or a dto load assigns it.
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

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' Like Mod_DT, this changes only when a value is assigned to it; other setters never
            ' touch it.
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Any non-empty string is stored exactly as given; nothing here restricts it to
            ' particular values or changes its case.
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

    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            ' Kept as text, so leading zeros survive and no format is enforced.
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

    Public Property Fax() As String
        Get
            Return m_Fax
        End Get
        Set(ByVal value As String)
            ' The name passed to NotifyPropertyChanged is "Fax", the same as the property name, so
            ' listeners can match it directly.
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

    Public Property Default_Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            If m_Default_Warehouse_Location_ID.HasValue Then
                Return New Nullable(Of Decimal)(m_Default_Warehouse_Location_ID.Value)
            End If
            Return Nothing
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Zero counts as a value, not empty: assigning 0 over Nothing is stored and notified,
            ' and assigning Nothing over 0 clears the field and notifies.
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

    Public Property Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            If m_Accounting_Dept_ID.HasValue Then
                Return New Nullable(Of Decimal)(m_Accounting_Dept_ID.Value)
            End If
            Return Nothing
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

    Public Property Account_Set_ID() As Nullable(Of Decimal)
        Get
            If m_Account_Set_ID.HasValue Then
                Return New Nullable(Of Decimal)(m_Account_Set_ID.Value)
            End If
            Return Nothing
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
    ''' Like the other Original* properties, this returns its snapshot field directly: Nothing
    ''' before the first AcceptChanges, then the value current at that call, whatever has changed
    ''' since.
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
    ''' Reads through the Warehouse_ID getter, so it returns Nothing for a record with no ID and a
    ''' boxed Decimal otherwise.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            'Return the Primary Key
            Return Warehouse_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTabletWarehouse)

        ' Always accepts after loading, so the loaded values also become the Original values.
        LoadDataFromDto(dto, True)

    End Sub
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTabletWarehouse, ByVal Accept As Boolean)
        ' Every field below is assigned through its property setter between StartDataLoad and
        ' EndDataLoad, so each value still passes the change test. For example, a dto whose
        ' Notes_TX is Nothing leaves an existing "" in place.
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are copied first, before the field values and outside any change
        ' test.
        DtoGUID = dto.DtoGUID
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
        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad and copies the just-loaded values into the Original
        ' set. With Accept False, the Original* properties keep returning the snapshot from before
        ' the load.
        If Accept Then
            AcceptChanges()
        End If
        ' Child dtos are loaded last, after this object's own values and the optional accept are
        ' complete.
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As PosCommon.dtoTabletWarehouse
        ' Each call builds a brand-new dto and overwrites m_Dto with it.
        m_Dto = New PosCommon.dtoTabletWarehouse
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object's dto gets IsInserted True and
        ' HasChanges is left unset, even when there are changes. Neither flag is ever written
        ' False here, so in the other cases they keep the new dto's defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        ' Values are read through the getters, so empty Nullables go to the dto as Nothing.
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
        ' GetChildDtos runs once m_Dto holds the fully filled dto, and before that dto is
        ' returned.
        GetChildDtos()
        Return m_Dto
    End Function

    'Shortcut method for creating clone objects from an existing object
    Public Function GetClone() As TabletWarehouse
        ' The parameterless constructor calls LoadNew. Values are then copied through the setters,
        ' so each one passes the change test against the state LoadNew leaves.
        Dim retVal As New TabletWarehouse
        retVal.Warehouse_ID = Warehouse_ID
        retVal.Warehouse_Name_TX = Warehouse_Name_TX
        retVal.Warehouse_Address_ID = Warehouse_Address_ID
        retVal.Warehouse_Phone_ID = Warehouse_Phone_ID
        retVal.Warehouse_Fax_ID = Warehouse_Fax_ID
        retVal.Directions_TX = Directions_TX
        retVal.Notes_TX = Notes_TX
        retVal.Creat_DT = Creat_DT
        retVal.Creat_BY = Creat_BY
        retVal.Mod_DT = Mod_DT
        retVal.Mod_BY = Mod_BY
        retVal.Activ_YN = Activ_YN
        retVal.Address_TX = Address_TX
        retVal.City_TX = City_TX
        retVal.State_TX = State_TX
        retVal.Zip_TX = Zip_TX
        retVal.Country_TX = Country_TX
        retVal.Phone_TX = Phone_TX
        retVal.Fax = Fax
        retVal.Default_Warehouse_Location_ID = Default_Warehouse_Location_ID
        retVal.Accounting_Dept_ID = Accounting_Dept_ID
        retVal.Account_Set_ID = Account_Set_ID
        retVal.Warehouse_Mailing_Name_TX = Warehouse_Mailing_Name_TX
        ' DtoGUID, IsDeleted, ParentList and both snapshots are not copied, and AcceptChanges is
        ' not called on the clone here.
        Return retVal
    End Function

End Class
