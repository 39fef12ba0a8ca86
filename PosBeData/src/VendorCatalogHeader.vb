' Holds one vendor catalog header row as an editable object that keeps three copies of every
' column: the current values, an edit snapshot and the values from the last accepted state. Data
' comes in from a dtoVendorCatalogHeader through LoadDataFromDto, which writes the fields directly
' and by default accepts them. Data goes out through GetDto, which builds a fresh DTO carrying an
' inserted or changed flag. In between, the public setters change one field at a time and raise a
' property-changed notification only when the value actually differs. BeginEdit, CancelEdit and
' AcceptChanges manage the snapshots, and CancelEdit also removes an object flagged as new from
' its owning VendorCatalogHeaderCollection.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Relies on the base class for m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges,
''' NotifyPropertyChanged, LoadNew and the data-load and child-DTO hooks used below; none of those
''' are declared here.
''' </summary>
Public Class VendorCatalogHeader
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Passes through the DTO's DtoGUID in both LoadDataFromDto and GetDto. GetClone gives its copy
    ''' a new Guid, so a clone never shares this value with its source.
    ''' </summary>
    Private m_DtoGUID As Guid

#Region " Member Variables "
    ''' <summary>
    ''' The DTO most recently loaded or built. GetDto replaces it on every call, so it is not a
    ''' stable reference to any one DTO.
    ''' </summary>
    Private m_Dto As dtoVendorCatalogHeader

    ''' <summary>
    ''' Current column values, read and written by the public properties. A Nullable holding Nothing
    ''' means the column has no value.
    ''' </summary>
    Private m_Vendor_Catalog_Header_ID As Nullable(Of decimal)
    Private m_Vendor_ID As Nullable(Of decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Import_Username_TX As String
    Private m_Import_Password_TX As String
    Private m_Import_Code_TX As String
    Private m_Store_Catalog_ID As Nullable(Of decimal)
    Private m_Items_LastUpdate_DT As Nullable(Of DateTime)
    Private m_Items_Last_Request_ID As Nullable(Of decimal)
    Private m_Category_LastUpdate_DT As Nullable(Of DateTime)
    Private m_Category_Last_Request_ID As Nullable(Of decimal)
    Private m_Nutrifacts_LastUpdate_DT As Nullable(Of DateTime)
    Private m_Nutrifacts_Last_Request_ID As Nullable(Of decimal)

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and copied back by CancelEdit. Outside an
    ''' edit these keep whatever the last snapshot held.
    ''' </summary>
    Private m_OldVendor_Catalog_Header_ID As Nullable(Of decimal)
    Private m_OldVendor_ID As Nullable(Of decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldImport_Username_TX As String
    Private m_OldImport_Password_TX As String
    Private m_OldImport_Code_TX As String
    Private m_OldStore_Catalog_ID As Nullable(Of decimal)
    Private m_OldItems_LastUpdate_DT As Nullable(Of DateTime)
    Private m_OldItems_Last_Request_ID As Nullable(Of decimal)
    Private m_OldCategory_LastUpdate_DT As Nullable(Of DateTime)
    Private m_OldCategory_Last_Request_ID As Nullable(Of decimal)
    Private m_OldNutrifacts_LastUpdate_DT As Nullable(Of DateTime)
    Private m_OldNutrifacts_Last_Request_ID As Nullable(Of decimal)

    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed read-only through the Original* properties.
    ''' Only AcceptChanges assigns them.
    ''' </summary>
    Private m_OrgVendor_Catalog_Header_ID As Nullable(Of decimal)
    Private m_OrgVendor_ID As Nullable(Of decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgImport_Username_TX As String
    Private m_OrgImport_Password_TX As String
    Private m_OrgImport_Code_TX As String
    Private m_OrgStore_Catalog_ID As Nullable(Of decimal)
    Private m_OrgItems_LastUpdate_DT As Nullable(Of DateTime)
    Private m_OrgItems_Last_Request_ID As Nullable(Of decimal)
    Private m_OrgCategory_LastUpdate_DT As Nullable(Of DateTime)
    Private m_OrgCategory_Last_Request_ID As Nullable(Of decimal)
    Private m_OrgNutrifacts_LastUpdate_DT As Nullable(Of DateTime)
    Private m_OrgNutrifacts_Last_Request_ID As Nullable(Of decimal)

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can set it directly without going through
    ''' ParentList. CancelEdit reads it, and Nothing means the object belongs to no collection.
    ''' </summary>
    Friend m_ParentList As VendorCatalogHeaderCollection

#End Region
#Region " New / Load new "

    ''' <summary>
    ''' Hands initialisation to the base class's LoadNew. The field-by-field constructor below does
    ''' not call it.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every field directly, bypassing the setters, so no notifications fire. The Old and
    ''' Org fields stay Nothing until BeginEdit or AcceptChanges copies the current values into
    ''' them.
    ''' </summary>
    Sub New(ByVal nVendor_Catalog_Header_ID As Nullable(Of Decimal), ByVal nVendor_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nImport_Username_TX As String, ByVal nImport_Password_TX As String, ByVal nImport_Code_TX As String, ByVal nStore_Catalog_ID As Nullable(Of Decimal), ByVal nItems_LastUpdate_DT As Nullable(Of DateTime), ByVal nItems_Last_Request_ID As Nullable(Of Decimal), ByVal nCategory_LastUpdate_DT As Nullable(Of DateTime), ByVal nCategory_Last_Request_ID As Nullable(Of Decimal), ByVal nNutrifacts_LastUpdate_DT As Nullable(Of DateTime), ByVal nNutrifacts_Last_Request_ID As Nullable(Of Decimal))

        m_Vendor_Catalog_Header_ID = nVendor_Catalog_Header_ID
        m_Vendor_ID = nVendor_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Import_Username_TX = nImport_Username_TX
        m_Import_Password_TX = nImport_Password_TX
        m_Import_Code_TX = nImport_Code_TX
        m_Store_Catalog_ID = nStore_Catalog_ID
        m_Items_LastUpdate_DT = nItems_LastUpdate_DT
        m_Items_Last_Request_ID = nItems_Last_Request_ID
        m_Category_LastUpdate_DT = nCategory_LastUpdate_DT
        m_Category_Last_Request_ID = nCategory_Last_Request_ID
        m_Nutrifacts_LastUpdate_DT = nNutrifacts_LastUpdate_DT
        m_Nutrifacts_Last_Request_ID = nNutrifacts_Last_Request_ID

    End Sub

#End Region
#Region " Parent collection "

    ''' <summary>
    ''' A plain accessor with no change check and no notification. It reads and writes the same
    ''' field that CancelEdit uses.
    ''' </summary>
    Public Property ParentList() As VendorCatalogHeaderCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As VendorCatalogHeaderCollection)
            m_ParentList = value
        End Set
    End Property

#End Region
#Region " Row Changes overrides "

    ''' <summary>
    ''' Makes the current values the new baseline reported by the Original* properties. This method
    ''' does not touch the Old snapshot used by CancelEdit.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Set the original variables to the same values as the 
        ' current values
        m_OrgVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgImport_Username_TX = m_Import_Username_TX
        m_OrgImport_Password_TX = m_Import_Password_TX
        m_OrgImport_Code_TX = m_Import_Code_TX
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID
        m_OrgItems_LastUpdate_DT = m_Items_LastUpdate_DT
        m_OrgItems_Last_Request_ID = m_Items_Last_Request_ID
        m_OrgCategory_LastUpdate_DT = m_Category_LastUpdate_DT
        m_OrgCategory_Last_Request_ID = m_Category_Last_Request_ID
        m_OrgNutrifacts_LastUpdate_DT = m_Nutrifacts_LastUpdate_DT
        m_OrgNutrifacts_Last_Request_ID = m_Nutrifacts_Last_Request_ID

        ' Called after the Org fields are updated, so the base class finishes its work with the
        ' new baseline already in place.
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()

        ' The guard keeps the first snapshot when BeginEdit is called again during the same edit.
        ' For example, after BeginEdit, changing Name_TX from A to B and then calling BeginEdit
        ' again still leaves Old at A, so CancelEdit returns A.
        If Not m_Editing Then
            ' backup the original values in case 
            ' cancel edit gets called
            m_OldVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldImport_Username_TX = m_Import_Username_TX
            m_OldImport_Password_TX = m_Import_Password_TX
            m_OldImport_Code_TX = m_Import_Code_TX
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldItems_LastUpdate_DT = m_Items_LastUpdate_DT
            m_OldItems_Last_Request_ID = m_Items_Last_Request_ID
            m_OldCategory_LastUpdate_DT = m_Category_LastUpdate_DT
            m_OldCategory_Last_Request_ID = m_Category_Last_Request_ID
            m_OldNutrifacts_LastUpdate_DT = m_Nutrifacts_LastUpdate_DT
            m_OldNutrifacts_Last_Request_ID = m_Nutrifacts_Last_Request_ID

        End If
        ' Set on every call, including repeated ones, and cleared only by CancelEdit in this
        ' class.
        m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()
        ' Without an open edit there is no snapshot that belongs to it, so the current values are
        ' kept.
        If m_Editing Then
            ' restore the original values
            m_Vendor_Catalog_Header_ID = m_OldVendor_Catalog_Header_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Import_Username_TX = m_OldImport_Username_TX
            m_Import_Password_TX = m_OldImport_Password_TX
            m_Import_Code_TX = m_OldImport_Code_TX
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            m_Items_LastUpdate_DT = m_OldItems_LastUpdate_DT
            m_Items_Last_Request_ID = m_OldItems_Last_Request_ID
            m_Category_LastUpdate_DT = m_OldCategory_LastUpdate_DT
            m_Category_Last_Request_ID = m_OldCategory_Last_Request_ID
            m_Nutrifacts_LastUpdate_DT = m_OldNutrifacts_LastUpdate_DT
            m_Nutrifacts_Last_Request_ID = m_OldNutrifacts_Last_Request_ID

        End If

        ' we have a new object and edit was just canceled...
        ' remove it from the parent collection
        If Me.m_NewObject = True And Not Me.m_ParentList Is Nothing Then
            ' This check sits outside the m_Editing test, so an object flagged as new is removed
            ' from its collection even when CancelEdit is called without a prior BeginEdit. The
            ' non-short-circuit And evaluates both conditions.
            Me.m_ParentList.Remove(Me)
        End If

        ' Ends the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region
#Region " Public Properties "
    ''' <summary>
    ''' Unlike the column properties, this setter has no equality check and raises no notification.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Every Nullable property below repeats this change test; Vendor_Catalog_Header_ID is also
    ''' returned by PkId.
    ''' </summary>
    Public Property Vendor_Catalog_Header_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_Catalog_Header_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches cover Nothing to a value, a value to Nothing, and a value to a
            ' different value. Nothing to Nothing, and equal values, fall through without a
            ' notification. Example: with the field at 10, setting 10 matches no branch, while
            ' setting 12 takes the third branch, stores 12 and fires one notification.
            If Value.HasValue = True And Not m_Vendor_Catalog_Header_ID.HasValue = True Then
                m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf m_Vendor_Catalog_Header_ID.HasValue = True And Not Value.HasValue = True Then
                m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf Value.HasValue = True AndAlso m_Vendor_Catalog_Header_ID.HasValue = True AndAlso Not Value.Equals(m_Vendor_Catalog_Header_ID) Then
                m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            End If
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Same three-way test as Vendor_Catalog_Header_ID. Setting Nothing over Nothing is a
            ' no-op.
            If Value.HasValue = True And Not m_Vendor_ID.HasValue = True Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue = True And Not Value.HasValue = True Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue = True AndAlso m_Vendor_ID.HasValue = True AndAlso Not Value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every String property below repeats the change test used here.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Nothing and the empty string are treated alike. Setting Nothing over "" or "" over
            ' Nothing matches no branch, so the field keeps its old form and no notification
            ' fires.
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                ' Clearing a non-empty value stores exactly what was passed, whether Nothing or an
                ' empty string.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            Else
                ' String.Equals is an ordinal, case-sensitive comparison, so changing "abc" to
                ' "ABC" counts as a change and notifies.
                If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False AndAlso Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime equality compares ticks only. The same instant with a different DateTimeKind
    ''' therefore counts as unchanged and does not notify.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And Not m_Creat_DT.HasValue = True Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Not Value.HasValue = True Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing in this class fills Creat_BY or Creat_DT automatically; they change only when
    ''' assigned.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            Else
                If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This class never updates Mod_DT or Mod_BY when other properties change.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And Not m_Mod_DT.HasValue = True Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Not Value.HasValue = True Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            Else
                If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False AndAlso Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted. No check in this class limits it to particular values.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else
                If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-or-empty change test as Name_TX.
    ''' </summary>
    Public Property Import_Username_TX() As String
        Get
            Return m_Import_Username_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Import_Username_TX) = True Then
                m_Import_Username_TX = value
                NotifyPropertyChanged("Import_Username_TX")
            ElseIf String.IsNullOrEmpty(m_Import_Username_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Import_Username_TX = value
                NotifyPropertyChanged("Import_Username_TX")
            Else
                If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Import_Username_TX) = False AndAlso Not value.Equals(m_Import_Username_TX) Then
                    m_Import_Username_TX = value
                    NotifyPropertyChanged("Import_Username_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as a plain string like the other text columns, and copied verbatim by GetDto and
    ''' GetClone.
    ''' </summary>
    Public Property Import_Password_TX() As String
        Get
            Return m_Import_Password_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Import_Password_TX) = True Then
                m_Import_Password_TX = value
                NotifyPropertyChanged("Import_Password_TX")
            ElseIf String.IsNullOrEmpty(m_Import_Password_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Import_Password_TX = value
                NotifyPropertyChanged("Import_Password_TX")
            Else
                If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Import_Password_TX) = False AndAlso Not value.Equals(m_Import_Password_TX) Then
                    m_Import_Password_TX = value
                    NotifyPropertyChanged("Import_Password_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-or-empty change test as Name_TX. Case differences count as changes.
    ''' </summary>
    Public Property Import_Code_TX() As String
        Get
            Return m_Import_Code_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Import_Code_TX) = True Then
                m_Import_Code_TX = value
                NotifyPropertyChanged("Import_Code_TX")
            ElseIf String.IsNullOrEmpty(m_Import_Code_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Import_Code_TX = value
                NotifyPropertyChanged("Import_Code_TX")
            Else
                If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Import_Code_TX) = False AndAlso Not value.Equals(m_Import_Code_TX) Then
                    m_Import_Code_TX = value
                    NotifyPropertyChanged("Import_Code_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same Nullable change test as Vendor_ID.
    ''' </summary>
    Public Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_Catalog_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Store_Catalog_ID.HasValue = True Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID.HasValue = True And Not Value.HasValue = True Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Value.HasValue = True AndAlso m_Store_Catalog_ID.HasValue = True AndAlso Not Value.Equals(m_Store_Catalog_ID) Then
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Items, category and nutrifacts each have their own date and request-ID pair. Each value is
    ''' set independently, and this class does not keep the pairs in step.
    ''' </summary>
    Public Property Items_LastUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_Items_LastUpdate_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And Not m_Items_LastUpdate_DT.HasValue = True Then
                m_Items_LastUpdate_DT = Value
                NotifyPropertyChanged("Items_LastUpdate_DT")
            ElseIf m_Items_LastUpdate_DT.HasValue = True And Not Value.HasValue = True Then
                m_Items_LastUpdate_DT = Value
                NotifyPropertyChanged("Items_LastUpdate_DT")
            ElseIf Value.HasValue = True AndAlso m_Items_LastUpdate_DT.HasValue = True AndAlso Not Value.Equals(m_Items_LastUpdate_DT) Then
                m_Items_LastUpdate_DT = Value
                NotifyPropertyChanged("Items_LastUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same Nullable change test; it is not tied to Items_LastUpdate_DT.
    ''' </summary>
    Public Property Items_Last_Request_ID() As Nullable(Of Decimal)
        Get
            Return m_Items_Last_Request_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Items_Last_Request_ID.HasValue = True Then
                m_Items_Last_Request_ID = Value
                NotifyPropertyChanged("Items_Last_Request_ID")
            ElseIf m_Items_Last_Request_ID.HasValue = True And Not Value.HasValue = True Then
                m_Items_Last_Request_ID = Value
                NotifyPropertyChanged("Items_Last_Request_ID")
            ElseIf Value.HasValue = True AndAlso m_Items_Last_Request_ID.HasValue = True AndAlso Not Value.Equals(m_Items_Last_Request_ID) Then
                m_Items_Last_Request_ID = Value
                NotifyPropertyChanged("Items_Last_Request_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same DateTime change test as Creat_DT.
    ''' </summary>
    Public Property Category_LastUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_Category_LastUpdate_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And Not m_Category_LastUpdate_DT.HasValue = True Then
                m_Category_LastUpdate_DT = Value
                NotifyPropertyChanged("Category_LastUpdate_DT")
            ElseIf m_Category_LastUpdate_DT.HasValue = True And Not Value.HasValue = True Then
                m_Category_LastUpdate_DT = Value
                NotifyPropertyChanged("Category_LastUpdate_DT")
            ElseIf Value.HasValue = True AndAlso m_Category_LastUpdate_DT.HasValue = True AndAlso Not Value.Equals(m_Category_LastUpdate_DT) Then
                m_Category_LastUpdate_DT = Value
                NotifyPropertyChanged("Category_LastUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same Nullable decimal change test as Vendor_ID.
    ''' </summary>
    Public Property Category_Last_Request_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_Last_Request_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Category_Last_Request_ID.HasValue = True Then
                m_Category_Last_Request_ID = Value
                NotifyPropertyChanged("Category_Last_Request_ID")
            ElseIf m_Category_Last_Request_ID.HasValue = True And Not Value.HasValue = True Then
                m_Category_Last_Request_ID = Value
                NotifyPropertyChanged("Category_Last_Request_ID")
            ElseIf Value.HasValue = True AndAlso m_Category_Last_Request_ID.HasValue = True AndAlso Not Value.Equals(m_Category_Last_Request_ID) Then
                m_Category_Last_Request_ID = Value
                NotifyPropertyChanged("Category_Last_Request_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same DateTime change test as Creat_DT.
    ''' </summary>
    Public Property Nutrifacts_LastUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_Nutrifacts_LastUpdate_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And Not m_Nutrifacts_LastUpdate_DT.HasValue = True Then
                m_Nutrifacts_LastUpdate_DT = Value
                NotifyPropertyChanged("Nutrifacts_LastUpdate_DT")
            ElseIf m_Nutrifacts_LastUpdate_DT.HasValue = True And Not Value.HasValue = True Then
                m_Nutrifacts_LastUpdate_DT = Value
                NotifyPropertyChanged("Nutrifacts_LastUpdate_DT")
            ElseIf Value.HasValue = True AndAlso m_Nutrifacts_LastUpdate_DT.HasValue = True AndAlso Not Value.Equals(m_Nutrifacts_LastUpdate_DT) Then
                m_Nutrifacts_LastUpdate_DT = Value
                NotifyPropertyChanged("Nutrifacts_LastUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same Nullable decimal change test as Vendor_ID.
    ''' </summary>
    Public Property Nutrifacts_Last_Request_ID() As Nullable(Of Decimal)
        Get
            Return m_Nutrifacts_Last_Request_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Nutrifacts_Last_Request_ID.HasValue = True Then
                m_Nutrifacts_Last_Request_ID = Value
                NotifyPropertyChanged("Nutrifacts_Last_Request_ID")
            ElseIf m_Nutrifacts_Last_Request_ID.HasValue = True And Not Value.HasValue = True Then
                m_Nutrifacts_Last_Request_ID = Value
                NotifyPropertyChanged("Nutrifacts_Last_Request_ID")
            ElseIf Value.HasValue = True AndAlso m_Nutrifacts_Last_Request_ID.HasValue = True AndAlso Not Value.Equals(m_Nutrifacts_Last_Request_ID) Then
                m_Nutrifacts_Last_Request_ID = Value
                NotifyPropertyChanged("Nutrifacts_Last_Request_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the baseline from the last AcceptChanges, not the BeginEdit
    ''' snapshot. They are Nothing until AcceptChanges has run after values were set.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_Catalog_Header_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_Catalog_Header_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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

    Public ReadOnly Property OriginalStore_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItems_LastUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgItems_LastUpdate_DT
        End Get
    End Property

    Public ReadOnly Property OriginalItems_Last_Request_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItems_Last_Request_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_LastUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCategory_LastUpdate_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_Last_Request_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_Last_Request_ID
        End Get
    End Property

    Public ReadOnly Property OriginalNutrifacts_LastUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgNutrifacts_LastUpdate_DT
        End Get
    End Property

    Public ReadOnly Property OriginalNutrifacts_Last_Request_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgNutrifacts_Last_Request_ID
        End Get
    End Property


#End Region
#Region " PkId "

    ''' <summary>
    ''' Returns the Nullable boxed as Object, so an object with no ID yields Nothing rather than a
    ''' boxed empty Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId as Object
        Get
            Return Vendor_Catalog_Header_ID
        End Get
    End Property

#End Region
#Region " Load / Get Dtos "

    Public Sub LoadDataFromDto(ByVal dto As dtoVendorCatalogHeader)
        ' Loads and then accepts, so afterwards every Original* value equals the DTO's value.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoVendorCatalogHeader, ByVal Accept As Boolean)
        ' The fields below are assigned directly between StartDataLoad and EndDataLoad, so no
        ' setter runs and no property-changed notification fires. A dto of Nothing throws when its
        ' DtoGUID is read, which happens after StartDataLoad has run and before EndDataLoad.
        StartDataLoad()
        ' Keeps a reference to the caller's DTO, not a copy.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' Deletion state is taken from the DTO. Its inserted and changed flags are not read here.
        Me.IsDeleted = dto.IsDeleted
        m_Vendor_Catalog_Header_ID = dto.Vendor_Catalog_Header_ID
        
        m_Vendor_ID = dto.Vendor_ID
        
        m_Name_TX = dto.Name_TX
        
        m_Creat_DT = dto.Creat_DT
        
        m_Creat_BY = dto.Creat_BY
        
        m_Mod_DT = dto.Mod_DT
        
        m_Mod_BY = dto.Mod_BY
        
        m_Activ_YN = dto.Activ_YN
        
        m_Import_Username_TX = dto.Import_Username_TX
        
        m_Import_Password_TX = dto.Import_Password_TX
        
        m_Import_Code_TX = dto.Import_Code_TX
        
        m_Store_Catalog_ID = dto.Store_Catalog_ID
        
        m_Items_LastUpdate_DT = dto.Items_LastUpdate_DT
        
        m_Items_Last_Request_ID = dto.Items_Last_Request_ID
        
        m_Category_LastUpdate_DT = dto.Category_LastUpdate_DT
        
        m_Category_Last_Request_ID = dto.Category_Last_Request_ID
        
        m_Nutrifacts_LastUpdate_DT = dto.Nutrifacts_LastUpdate_DT
        
        m_Nutrifacts_Last_Request_ID = dto.Nutrifacts_Last_Request_ID
        
    EndDataLoad()
    ' With Accept set to False, the Org fields keep their earlier values, so the Original*
    ' properties still report what was there before this load.
    If Accept Then AcceptChanges()
    ' Runs last, after any AcceptChanges, so child loading sees this object's fields already set.
    Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoVendorCatalogHeader

        ' A new DTO is built on every call. DTOs returned by earlier calls are not updated
        ' afterwards.
        m_Dto = New dtoVendorCatalogHeader
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence. An inserted object that also has changes is sent with only
        ' IsInserted set, and HasChanges keeps the DTO's default. If it is neither inserted nor
        ' changed, neither flag is set.
        If Me.IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the public properties. They are therefore the current values,
        ' including edits made since BeginEdit that have not been accepted.
        m_Dto.Vendor_Catalog_Header_ID = Me.Vendor_Catalog_Header_ID
        
        m_Dto.Vendor_ID = Me.Vendor_ID
        
        m_Dto.Name_TX = Me.Name_TX
        
        m_Dto.Creat_DT = Me.Creat_DT
        
        m_Dto.Creat_BY = Me.Creat_BY
        
        m_Dto.Mod_DT = Me.Mod_DT
        
        m_Dto.Mod_BY = Me.Mod_BY
        
        m_Dto.Activ_YN = Me.Activ_YN
        
        m_Dto.Import_Username_TX = Me.Import_Username_TX
        
        m_Dto.Import_Password_TX = Me.Import_Password_TX
        
        m_Dto.Import_Code_TX = Me.Import_Code_TX
        
        m_Dto.Store_Catalog_ID = Me.Store_Catalog_ID
        
        m_Dto.Items_LastUpdate_DT = Me.Items_LastUpdate_DT
        
        m_Dto.Items_Last_Request_ID = Me.Items_Last_Request_ID
        
        m_Dto.Category_LastUpdate_DT = Me.Category_LastUpdate_DT
        
        m_Dto.Category_Last_Request_ID = Me.Category_Last_Request_ID
        
        m_Dto.Nutrifacts_LastUpdate_DT = Me.Nutrifacts_LastUpdate_DT
        
        m_Dto.Nutrifacts_Last_Request_ID = Me.Nutrifacts_Last_Request_ID
        
		' Runs after the column values are copied and while m_Dto refers to the DTO about to be
		' returned.
		Me.GetChildDtos()

        Return m_Dto
    End Function

#End Region
#Region " Clone "

        ''' <summary>
        ''' Copies current values only. The clone gets a new DtoGUID but keeps
        ''' Vendor_Catalog_Header_ID, so its PkId matches the source's. ParentList, IsDeleted and
        ''' the Old and Org snapshots are not carried over.
        ''' </summary>
        Public Function GetClone() As VendorCatalogHeader

            ' The parameterless constructor runs LoadNew before any values are copied.
            Dim NewObj As New VendorCatalogHeader
            NewObj.DtoGUID = Guid.NewGuid
            
            ' Assigned through the setters, so each value that differs from the clone's starting
            ' Nothing raises a notification on the clone. Empty strings do not, because the
            ' setters treat them as equal to Nothing.
            NewObj.Vendor_Catalog_Header_ID = Me.Vendor_Catalog_Header_ID
            
            NewObj.Vendor_ID = Me.Vendor_ID
            
            NewObj.Name_TX = Me.Name_TX
            
            NewObj.Creat_DT = Me.Creat_DT
            
            NewObj.Creat_BY = Me.Creat_BY
            
            NewObj.Mod_DT = Me.Mod_DT
            
            NewObj.Mod_BY = Me.Mod_BY
            
            NewObj.Activ_YN = Me.Activ_YN
            
            NewObj.Import_Username_TX = Me.Import_Username_TX
            
            NewObj.Import_Password_TX = Me.Import_Password_TX
            
            NewObj.Import_Code_TX = Me.Import_Code_TX
            
            NewObj.Store_Catalog_ID = Me.Store_Catalog_ID
            
            NewObj.Items_LastUpdate_DT = Me.Items_LastUpdate_DT
            
            NewObj.Items_Last_Request_ID = Me.Items_Last_Request_ID
            
            NewObj.Category_LastUpdate_DT = Me.Category_LastUpdate_DT
            
            NewObj.Category_Last_Request_ID = Me.Category_Last_Request_ID
            
            NewObj.Nutrifacts_LastUpdate_DT = Me.Nutrifacts_LastUpdate_DT
            
            NewObj.Nutrifacts_Last_Request_ID = Me.Nutrifacts_Last_Request_ID
            
            ' The clone is returned without being added to any collection, so its ParentList is
            ' left unset.
            Return NewObj
        End Function

#End Region
End Class
