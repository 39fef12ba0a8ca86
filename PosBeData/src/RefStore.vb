' RefStore is one store record as a business object, built on BaseBizDataObject, with change
' notification and two snapshots of its values. Data arrives from a dtoRefStore through
' LoadDataFromDto, which writes each value through its property setter and can then call
' AcceptChanges; GetDto later packs the current values and state flags into a new dtoRefStore.
' Each value is kept three times: in its current field, in an m_Old field taken by BeginEdit and
' restored by CancelEdit, and in an m_Org field taken by AcceptChanges and exposed by the Original
' properties. CancelEdit restores values only after a BeginEdit, and the Original properties show
' a value only after an AcceptChanges.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' One store record; a RefStoreCollection can hold instances of it, and ParentList points back to
''' that collection.
''' </summary>
Public Class RefStore
    Inherits BaseBizDataObject

#Region " Constructors "

    'constructor to connect to the base business object
    Private m_StoreSecurity As Boolean
    ''' <summary>
    ''' Plain flag with no change notification; AcceptChanges, BeginEdit, CancelEdit, GetDto and
    ''' GetClone do not touch it, so it is neither rolled back nor carried over to a dto or a clone.
    ''' </summary>
    Public Property StoreSecurity() As Boolean
        Get
            Return m_StoreSecurity
        End Get
        Set(ByVal value As Boolean)
            m_StoreSecurity = value
        End Set
    End Property

    ''' <summary>
    ''' Goes through the Activ_YN setter, so a notification is raised only if the field was empty or
    ''' held another value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Starts a blank object through the inherited LoadNew; every value field begins as Nothing.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub    'New

    ''' <summary>
    ''' Writes the fields directly and skips the setters, so no notifications are raised and the
    ''' null/empty rules of the setters do not apply; LoadNew is not called here, and the Original
    ''' values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDefault_Warehouse_ID As System.Nullable(Of Decimal), ByVal nZone_ID As System.Nullable(Of Decimal), ByVal nCust_ID As System.Nullable(Of Decimal), ByVal nAccounting_Dept_ID As System.Nullable(Of Decimal), ByVal nStore_Mailing_Name_TX As String, ByVal nSales_Accounting_Dept_Id As System.Nullable(Of Decimal), ByVal nStore_Number_TX As String, ByVal nTax_Provider_Location_ID As String)

        m_Store_ID = nStore_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Default_Warehouse_ID = nDefault_Warehouse_ID
        m_Zone_ID = nZone_ID
        m_Cust_ID = nCust_ID
        m_Accounting_Dept_ID = nAccounting_Dept_ID
        m_Store_Mailing_Name_TX = nStore_Mailing_Name_TX
        m_Sales_Accounting_Dept_Id = nSales_Accounting_Dept_Id
        m_Store_Number_TX = nStore_Number_TX
        m_Tax_Provider_Location_ID = nTax_Provider_Location_ID

    End Sub

#End Region 'Constructors

#Region " Parent Collection "

    'reference to our container class (if any)
    Friend m_ParentList As RefStoreCollection

    'this property provides access to our container class if there is one. it also allows
    'us to detect whether an object is already assigned to a container or not
    <Browsable(False),
     ScriptIgnore()>
    Public Property ParentList() As RefStoreCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefStoreCollection)
            ' Only stores the reference; it does not add this object to the collection or remove
            ' it. CancelEdit reads this field to take a new, cancelled object back out.
            m_ParentList = Value
        End Set
    End Property

#End Region 'Parent Collection

#Region " Transaction Support "

    ''' <summary>
    ''' Takes the current values as the new baseline for the Original properties. Example: Name_TX
    ''' loaded as "Main" and later set to "North" leaves OriginalName_TX at "Main" until this runs,
    ''' and then both read "North".
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgStore_ID = m_Store_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDefault_Warehouse_ID = m_Default_Warehouse_ID
        m_OrgZone_ID = m_Zone_ID
        m_OrgCust_ID = m_Cust_ID
        m_OrgAccounting_Dept_ID = m_Accounting_Dept_ID
        m_OrgStore_Mailing_Name_TX = m_Store_Mailing_Name_TX
        m_OrgSales_Accounting_Dept_Id = m_Sales_Accounting_Dept_Id
        m_OrgStore_Number_TX = m_Store_Number_TX
        m_OrgTax_Provider_Location_ID = m_Tax_Provider_Location_ID

        ' The base call comes after the m_Org copies, so any work it does on the accepted state
        ' already sees the new baseline.
        MyBase.AcceptChanges()
    End Sub    'AcceptChanges

    ''' <summary>
    ''' Takes a rollback copy of every value so that CancelEdit can restore it; StoreSecurity,
    ''' DtoGUID and IsDeleted are not included.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Keeps the first snapshot when BeginEdit is called again. Example: BeginEdit, Name_TX "A"
        ' to "B", then BeginEdit again; without this return the snapshot would become "B", and
        ' CancelEdit would not bring back "A".
        If m_Editing Then Return ' already in edit mode

        m_OldStore_ID = m_Store_ID
        m_OldName_TX = m_Name_TX
        m_OldCreat_DT = m_Creat_DT
        m_OldCreat_BY = m_Creat_BY
        m_OldMod_DT = m_Mod_DT
        m_OldMod_BY = m_Mod_BY
        m_OldActiv_YN = m_Activ_YN
        m_OldDefault_Warehouse_ID = m_Default_Warehouse_ID
        m_OldZone_ID = m_Zone_ID
        m_OldCust_ID = m_Cust_ID
        m_OldAccounting_Dept_ID = m_Accounting_Dept_ID
        m_OldStore_Mailing_Name_TX = m_Store_Mailing_Name_TX
        m_OldSales_Accounting_Dept_Id = m_Sales_Accounting_Dept_Id
        m_OldStore_Number_TX = m_Store_Number_TX
        m_OldTax_Provider_Location_ID = m_Tax_Provider_Location_ID

        m_Editing = True
    End Sub    'BeginEdit

    ''' <summary>
    ''' Restores the fields directly, not through the setters, so bound listeners get no change
    ''' notification for the values that are rolled back.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit the m_Old fields may hold values from an earlier edit, so restoring
        ' them is skipped; the collection removal below still runs.
        If m_Editing Then
            m_Store_ID = m_OldStore_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Default_Warehouse_ID = m_OldDefault_Warehouse_ID
            m_Zone_ID = m_OldZone_ID
            m_Cust_ID = m_OldCust_ID
            m_Accounting_Dept_ID = m_OldAccounting_Dept_ID
            m_Store_Mailing_Name_TX = m_OldStore_Mailing_Name_TX
            m_Sales_Accounting_Dept_Id = m_OldSales_Accounting_Dept_Id
            m_Store_Number_TX = m_OldStore_Number_TX
            m_Tax_Provider_Location_ID = m_OldTax_Provider_Location_ID
        End If

        'remove self from parent collection as we were newly added by the user
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' A newly created object whose edit is cancelled is taken out of its collection, so an
            ' abandoned new row does not stay in the list.
            m_ParentList.Remove(Me)
        End If

        ' Ends the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub    'CancelEdit

#End Region 'Transaction Support

#Region " Business Properties and Methods "

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Identifier passed back and forth with the dto; LoadDataFromDto copies it in, GetDto copies
    ''' it out, and GetClone gives the copy a new one.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    'declare member var
    Private m_Dto As dtoRefStore
    ''' <summary>
    ''' Current values. The setters write them with change checks; the full constructor and
    ''' CancelEdit write them directly.
    ''' </summary>
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Default_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Zone_ID As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Store_Mailing_Name_TX As String
    Private m_Sales_Accounting_Dept_Id As System.Nullable(Of Decimal)
    Private m_Store_Number_TX As String
    Private m_Tax_Provider_Location_ID As String

    'declare the property public interface
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when there is no value and the stored decimal otherwise, which has
            ' the same effect as returning the field itself.
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' The three branches cover value added, value cleared and value changed; assigning the
            ' value already held raises no notification. Example: with 5 stored, setting 5.00
            ' finds the two equal under Decimal.Equals, so nothing fires and the stored 5 keeps
            ' its scale.
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue) And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If

        End Set
    End Property


    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)

            ' Treats Nothing and "" as the same empty state. Example: with Nothing stored, setting
            ' "" matches no branch, so the field stays Nothing and no notification fires; with ""
            ' stored, setting Nothing also leaves "" in place.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If

        End Set
    End Property


    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))

            ' Same three-branch pattern; Date equality compares the date and time, so a different
            ' time of day on the same date counts as a change.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue) And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property


    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)

            ' Same null-equals-empty string rule as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If

        End Set
    End Property


    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))

            ' Same three-branch nullable pattern as Creat_DT.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue) And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property


    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)

            ' Same null-equals-empty string rule as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If

        End Set
    End Property


    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)

            ' Any string is accepted here; the shown code supplies "Y" only in LoadDefaults, and
            ' the value is never checked against Y or N.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property


    Public Property Default_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return m_Default_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Same three-branch nullable pattern as Store_ID, including the decimal scale example.
            If Value.HasValue And Not m_Default_Warehouse_ID.HasValue Then
                m_Default_Warehouse_ID = Value
                NotifyPropertyChanged("Default_Warehouse_ID")
            ElseIf (m_Default_Warehouse_ID.HasValue) And Not Value.HasValue Then
                m_Default_Warehouse_ID = Value
                NotifyPropertyChanged("Default_Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Default_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Default_Warehouse_ID) Then
                m_Default_Warehouse_ID = Value
                NotifyPropertyChanged("Default_Warehouse_ID")
            End If

        End Set
    End Property


    Public Property Zone_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Zone_ID.HasValue Then
                Return Nothing
            Else
                Return m_Zone_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Same three-branch nullable pattern as Store_ID.
            If Value.HasValue And Not m_Zone_ID.HasValue Then
                m_Zone_ID = Value
                NotifyPropertyChanged("Zone_ID")
            ElseIf (m_Zone_ID.HasValue) And Not Value.HasValue Then
                m_Zone_ID = Value
                NotifyPropertyChanged("Zone_ID")
            ElseIf Value.HasValue AndAlso m_Zone_ID.HasValue AndAlso Not Value.Equals(m_Zone_ID) Then
                m_Zone_ID = Value
                NotifyPropertyChanged("Zone_ID")
            End If

        End Set
    End Property


    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Same three-branch nullable pattern as Store_ID.
            If Value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (m_Cust_ID.HasValue) And Not Value.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If

        End Set
    End Property


    Public Property Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Accounting_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Accounting_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Same three-branch nullable pattern as Store_ID.
            If Value.HasValue And Not m_Accounting_Dept_ID.HasValue Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf (m_Accounting_Dept_ID.HasValue) And Not Value.HasValue Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf Value.HasValue AndAlso m_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Dept_ID) Then
                m_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Accounting_Dept_ID")
            End If

        End Set
    End Property


    Public Property Store_Mailing_Name_TX() As String
        Get
            Return m_Store_Mailing_Name_TX
        End Get
        Set(ByVal Value As String)

            ' Same null-equals-empty string rule as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Mailing_Name_TX) Then
                m_Store_Mailing_Name_TX = Value
                NotifyPropertyChanged("Store_Mailing_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Store_Mailing_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Store_Mailing_Name_TX = Value
                NotifyPropertyChanged("Store_Mailing_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Mailing_Name_TX) AndAlso Not Value.Equals(m_Store_Mailing_Name_TX) Then
                m_Store_Mailing_Name_TX = Value
                NotifyPropertyChanged("Store_Mailing_Name_TX")
            End If

        End Set
    End Property


    Public Property Sales_Accounting_Dept_Id() As System.Nullable(Of Decimal)
        Get
            If Not m_Sales_Accounting_Dept_Id.HasValue Then
                Return Nothing
            Else
                Return m_Sales_Accounting_Dept_Id.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Same three-branch nullable pattern as Store_ID.
            If Value.HasValue And Not m_Sales_Accounting_Dept_Id.HasValue Then
                m_Sales_Accounting_Dept_Id = Value
                NotifyPropertyChanged("Sales_Accounting_Dept_Id")
            ElseIf (m_Sales_Accounting_Dept_Id.HasValue) And Not Value.HasValue Then
                m_Sales_Accounting_Dept_Id = Value
                NotifyPropertyChanged("Sales_Accounting_Dept_Id")
            ElseIf Value.HasValue AndAlso m_Sales_Accounting_Dept_Id.HasValue AndAlso Not Value.Equals(m_Sales_Accounting_Dept_Id) Then
                m_Sales_Accounting_Dept_Id = Value
                NotifyPropertyChanged("Sales_Accounting_Dept_Id")
            End If

        End Set
    End Property


    Public Property Store_Number_TX() As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(ByVal Value As String)

            ' Kept as text, so the ordinal comparison applies: "007" and "7" are different values.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Number_TX) Then
                m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Store_Number_TX)) And String.IsNullOrEmpty(Value) Then
                m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Store_Number_TX) AndAlso Not Value.Equals(m_Store_Number_TX) Then
                m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
            End If

        End Set
    End Property


    Public Property Tax_Provider_Location_ID() As String
        Get
            Return m_Tax_Provider_Location_ID
        End Get
        Set(ByVal Value As String)

            ' Same null-equals-empty string rule as Name_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_Provider_Location_ID) Then
                m_Tax_Provider_Location_ID = Value
                NotifyPropertyChanged("Tax_Provider_Location_ID")
            ElseIf (Not String.IsNullOrEmpty(m_Tax_Provider_Location_ID)) And String.IsNullOrEmpty(Value) Then
                m_Tax_Provider_Location_ID = Value
                NotifyPropertyChanged("Tax_Provider_Location_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_Provider_Location_ID) AndAlso Not Value.Equals(m_Tax_Provider_Location_ID) Then
                m_Tax_Provider_Location_ID = Value
                NotifyPropertyChanged("Tax_Provider_Location_ID")
            End If

        End Set
    End Property


    'declare member var for values before editing
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Only BeginEdit writes these and only CancelEdit reads them; no property exposes them.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDefault_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_OldZone_ID As System.Nullable(Of Decimal)
    Private m_OldCust_ID As System.Nullable(Of Decimal)
    Private m_OldAccounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OldStore_Mailing_Name_TX As String
    Private m_OldSales_Accounting_Dept_Id As System.Nullable(Of Decimal)
    Private m_OldStore_Number_TX As String
    Private m_OldTax_Provider_Location_ID As String

    'declare public interface for originals
    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            ' Each Original property returns the value as of the last AcceptChanges; before the
            ' first call it is Nothing, and BeginEdit and CancelEdit do not change it.
            Return m_OrgStore_ID
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalDefault_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Warehouse_ID
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalZone_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgZone_ID
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalCust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalAccounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Dept_ID
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalStore_Mailing_Name_TX() As String
        Get
            Return m_OrgStore_Mailing_Name_TX
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalSales_Accounting_Dept_Id() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSales_Accounting_Dept_Id
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalStore_Number_TX() As String
        Get
            Return m_OrgStore_Number_TX
        End Get
    End Property


    <Browsable(False),
     ScriptIgnore()>
    Public ReadOnly Property OriginalTax_Provider_Location_ID() As String
        Get
            Return m_OrgTax_Provider_Location_ID
        End Get
    End Property

    'declare member var for originals
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Only AcceptChanges writes these fields, so they stay separate from the rollback copies used
    ''' by BeginEdit and CancelEdit.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDefault_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgZone_ID As System.Nullable(Of Decimal)
    Private m_OrgCust_ID As System.Nullable(Of Decimal)
    Private m_OrgAccounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_Mailing_Name_TX As String
    Private m_OrgSales_Accounting_Dept_Id As System.Nullable(Of Decimal)
    Private m_OrgStore_Number_TX As String
    Private m_OrgTax_Provider_Location_ID As String

    'the PkId property returns a reference to our primary key
    'this is done so the base business object can manipulate the value w/o relection calls
    <Browsable(False),
     ScriptIgnore()>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxes the Store_ID value, so the result is Nothing when the store has no id yet.
            Return Me.Store_ID
        End Get
    End Property


    Public Sub LoadDataFromDto(ByVal dto As dtoRefStore)
        ' Loads and accepts in one step, so the loaded values become the Original baseline.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, because the first read of dto.DtoGUID would throw. StartDataLoad
    ''' and EndDataLoad surround the property writes; AcceptChanges runs only after EndDataLoad, and
    ''' child dtos are loaded last.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefStore, ByVal Accept As Boolean)
        StartDataLoad()

        'load refs to our dto params for use in other methods
        m_Dto = dto

        'load this business object with data from the dto
        Me.DtoGUID = dto.DtoGUID

        ' Copied before the value fields, so the deleted state is already set while the setters
        ' run.
        Me.IsDeleted = dto.IsDeleted

        ' Each value goes through its setter, so the setter rules apply: a dto value of Nothing
        ' clears a stored value, and a dto "" put over a Nothing field leaves Nothing in place.
        Store_ID = dto.Store_ID
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Default_Warehouse_ID = dto.Default_Warehouse_ID
        Zone_ID = dto.Zone_ID
        Cust_ID = dto.Cust_ID
        Accounting_Dept_ID = dto.Accounting_Dept_ID
        Store_Mailing_Name_TX = dto.Store_Mailing_Name_TX
        Sales_Accounting_Dept_Id = dto.Sales_Accounting_Dept_Id
        Store_Number_TX = dto.Store_Number_TX
        Tax_Provider_Location_ID = dto.Tax_Provider_Location_ID

        ' Closes the load started by StartDataLoad; AcceptChanges must come after this call.
        EndDataLoad()

        ' With Accept False, the Original values keep their earlier baseline, so values that
        ' differ from the dto still read as changed.
        If Accept Then
            'call accept changes so this object marks itself as unchanged
            AcceptChanges()
        End If

        'load the data of any child dtos
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Each call creates a new dto and replaces the m_Dto reference, so a dto returned earlier is
    ''' not updated by later edits.
    ''' </summary>
    Public Function GetDto() As dtoRefStore

        'create a new instance of a dto
        m_Dto = New dtoRefStore

        'populate it with data from this business object
        m_Dto.DtoGUID = Me.DtoGUID

        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence over HasChanges. Example: an inserted store that was then
        ' edited sends IsInserted True and leaves HasChanges at the new dto's default; neither
        ' flag is ever set to False here.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        'fill members
        m_Dto.Store_ID = Store_ID
        ' The values are read through the getters, so the dto gets exactly what the properties
        ' report, Nothing included.
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Default_Warehouse_ID = Default_Warehouse_ID
        m_Dto.Zone_ID = Zone_ID
        m_Dto.Cust_ID = Cust_ID
        m_Dto.Accounting_Dept_ID = Accounting_Dept_ID
        m_Dto.Store_Mailing_Name_TX = Store_Mailing_Name_TX
        m_Dto.Sales_Accounting_Dept_Id = Sales_Accounting_Dept_Id
        m_Dto.Store_Number_TX = Store_Number_TX
        m_Dto.Tax_Provider_Location_ID = Tax_Provider_Location_ID

        'set any IDirtable children
        GetChildDtos()

        'return the populated dto back to the caller
        Return m_Dto
    End Function

    ''' <summary>
    ''' Returns a new, unlinked RefStore with the same values, including Store_ID; IsDeleted,
    ''' StoreSecurity, ParentList, m_Dto and the Original and rollback copies are not carried over.
    ''' </summary>
    Public Function GetClone() As RefStore

        Dim cloned As New RefStore

        'a new dto needs a new guid
        cloned.DtoGUID = System.Guid.NewGuid()

        ' Values are copied through the clone's setters, so each one raises a notification on the
        ' clone, and a "" here arrives as Nothing if the clone's field was still Nothing.
        cloned.Store_ID = Store_ID
        cloned.Name_TX = Name_TX
        cloned.Creat_DT = Creat_DT
        cloned.Creat_BY = Creat_BY
        cloned.Mod_DT = Mod_DT
        cloned.Mod_BY = Mod_BY
        cloned.Activ_YN = Activ_YN
        cloned.Default_Warehouse_ID = Default_Warehouse_ID
        cloned.Zone_ID = Zone_ID
        cloned.Cust_ID = Cust_ID
        cloned.Accounting_Dept_ID = Accounting_Dept_ID
        cloned.Store_Mailing_Name_TX = Store_Mailing_Name_TX
        cloned.Sales_Accounting_Dept_Id = Sales_Accounting_Dept_Id
        cloned.Store_Number_TX = Store_Number_TX
        cloned.Tax_Provider_Location_ID = Tax_Provider_Location_ID

        ' AcceptChanges is not called on the clone, so its Original values are still Nothing when
        ' it is returned.
        Return cloned

    End Function

#End Region 'Business Properties and Methods
End Class    'RefStore
