' Holds one vendor catalog header record as an editable, change-tracked object and converts it to
' and from a PosCommon.dtoV_VendorCatalogHeader. Each data column has a private field and a public
' property whose setter writes the field and raises NotifyPropertyChanged only when the value
' really changes. LoadDataFromDto fills those properties between StartDataLoad and EndDataLoad
' and, by default, calls AcceptChanges, which copies the current values into the m_Org* fields
' that the Original* properties expose. BeginEdit keeps a second snapshot in the m_Old* fields
' that CancelEdit writes back, and CancelEdit also takes an unsaved record out of its ParentList.
' GetDto and GetClone copy the columns back out, while Selected, UpdateStatus and Message stay
' outside all tracking and copying.
Imports GalriVik
Imports PosCommon

''' <summary>
''' The overridden AcceptChanges, BeginEdit, CancelEdit and PkId are how this record plugs its own
''' columns into the change-tracking and database behaviour declared by BaseBizDataObject.
''' </summary>
Public Class V_VendorCatalogHeader
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Selection flag kept only in memory: BeginEdit does not snapshot it, CancelEdit does not
    ''' restore it, and GetDto and GetClone do not copy it. Its setter raises no change
    ''' notification, so bound views are not told when it flips.
    ''' </summary>
    Private m_Selected As Boolean = False
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(value As Boolean)
            m_Selected = value
        End Set
    End Property

    ''' <summary>
    ''' States of a catalog update run for this header. UnSelected is the first member and so has
    ''' value 0, which is what m_UpdateStatus holds until something assigns it.
    ''' </summary>
    Public Enum VendorCatalogUpdateStatus
        UnSelected
        Selected
        Updating
        Completed
        Failed
    End Enum

    ''' <summary>
    ''' Runtime-only state like Selected and Message: it raises no notification on set and plays no
    ''' part in edit snapshots, accepted originals, dto mapping or cloning.
    ''' </summary>
    Private m_UpdateStatus As VendorCatalogUpdateStatus
    Public Property UpdateStatus() As VendorCatalogUpdateStatus
        Get
            Return m_UpdateStatus
        End Get
        Set(value As VendorCatalogUpdateStatus)
            m_UpdateStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Free-text message paired with UpdateStatus. It starts as Nothing and, like that status, is
    ''' neither tracked nor copied to a dto or clone.
    ''' </summary>
    Private m_Message As String
    Public Property Message() As String
        Get
            Return m_Message
        End Get
        Set(value As String)
            m_Message = value
        End Set
    End Property


#Region "Public New() and New(...) Constructors"
    ''' <summary>
    ''' Parameterless constructor used for fresh records and by GetClone. All data fields start
    ''' empty, and LoadNew runs before any property is set; the other constructor does not call
    ''' LoadNew.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Builds a record from column values in one go. Fields are written directly rather than
    ''' through the setters, so no NotifyPropertyChanged fires, LoadNew is not called, DtoGUID keeps
    ''' its default value, and the Original* values stay empty until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nVendor_Catalog_Header_ID As System.Nullable(Of Decimal),
        ByVal nVendor_ID As System.Nullable(Of Decimal),
        ByVal nName_TX As String,
        ByVal nCreat_DT As System.Nullable(Of Date),
        ByVal nCreat_BY As String,
        ByVal nMod_DT As System.Nullable(Of Date),
        ByVal nMod_BY As String,
        ByVal nActiv_YN As String,
        ByVal nImport_Username_TX As String,
        ByVal nImport_Password_TX As String,
        ByVal nImport_Code_TX As String,
        ByVal nStore_Catalog_ID As System.Nullable(Of Decimal),
        ByVal nVendor_Name As String,
        ByVal nItems_Last_Request_ID As System.Nullable(Of Decimal),
        ByVal nItems_LastUpdate_DT As System.Nullable(Of Date),
        ByVal nCategory_Last_Request_ID As System.Nullable(Of Decimal),
        ByVal nCategory_LastUpdate_DT As System.Nullable(Of Date),
        ByVal nNutrifacts_Last_Request_ID As System.Nullable(Of Decimal),
        ByVal nNutrifacts_LastUpdate_DT As System.Nullable(Of Date),
        ByVal nParent_Store_Catalog_ID As System.Nullable(Of Decimal)
        )

        ' Parameters map one-to-one onto the fields in declaration order. A Nothing argument
        ' leaves that column empty, and an empty string is stored as given.
        Me.m_Vendor_Catalog_Header_ID = nVendor_Catalog_Header_ID
        Me.m_Vendor_ID = nVendor_ID
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Import_Username_TX = nImport_Username_TX
        Me.m_Import_Password_TX = nImport_Password_TX
        Me.m_Import_Code_TX = nImport_Code_TX
        Me.m_Store_Catalog_ID = nStore_Catalog_ID
        Me.m_Vendor_Name = nVendor_Name
        Me.m_Items_Last_Request_ID = nItems_Last_Request_ID
        Me.m_Items_LastUpdate_DT = nItems_LastUpdate_DT
        Me.m_Category_Last_Request_ID = nCategory_Last_Request_ID
        Me.m_Category_LastUpdate_DT = nCategory_LastUpdate_DT
        Me.m_Nutrifacts_Last_Request_ID = nNutrifacts_Last_Request_ID
        Me.m_Nutrifacts_LastUpdate_DT = nNutrifacts_LastUpdate_DT
        Me.m_Parent_Store_Catalog_ID = nParent_Store_Catalog_ID
    End Sub
#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Collection this record belongs to. It is Friend, so other code in the same assembly can
    ''' assign it without going through the property. CancelEdit uses it to remove a record still
    ''' flagged as new.
    ''' </summary>
    Friend m_ParentList As V_VendorCatalogHeaderCollection
    Public Property ParentList As V_VendorCatalogHeaderCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_VendorCatalogHeaderCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region "ITrackChanges Interface Methods and Properties"

    ''' <summary>
    ''' Marks the current values as the saved baseline. Each property value is copied into its
    ''' m_Org* field before the base AcceptChanges runs, so the Original* properties report what was
    ''' last accepted. Example: load Name_TX "A" and accept, then set it to "B"; Name_TX is "B"
    ''' while OriginalName_TX stays "A" until the next AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgVendor_Catalog_Header_ID = Vendor_Catalog_Header_ID
        Me.m_OrgVendor_ID = Vendor_ID
        Me.m_OrgName_TX = Name_TX
        Me.m_OrgCreat_DT = Creat_DT
        Me.m_OrgCreat_BY = Creat_BY
        Me.m_OrgMod_DT = Mod_DT
        Me.m_OrgMod_BY = Mod_BY
        Me.m_OrgActiv_YN = Activ_YN
        Me.m_OrgImport_Username_TX = Import_Username_TX
        Me.m_OrgImport_Password_TX = Import_Password_TX
        Me.m_OrgImport_Code_TX = Import_Code_TX
        Me.m_OrgStore_Catalog_ID = Store_Catalog_ID
        Me.m_OrgVendor_Name = Vendor_Name
        Me.m_OrgItems_Last_Request_ID = Items_Last_Request_ID
        Me.m_OrgItems_LastUpdate_DT = Items_LastUpdate_DT
        Me.m_OrgCategory_Last_Request_ID = Category_Last_Request_ID
        Me.m_OrgCategory_LastUpdate_DT = Category_LastUpdate_DT
        Me.m_OrgNutrifacts_Last_Request_ID = Nutrifacts_Last_Request_ID
        Me.m_OrgNutrifacts_LastUpdate_DT = Nutrifacts_LastUpdate_DT
        Me.m_OrgParent_Store_Catalog_ID = Parent_Store_Catalog_ID
        ' Runs after the snapshot, so whatever the base does on accept happens with m_Org* already
        ' matching the current values.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Edit snapshot written by BeginEdit and written back by CancelEdit. It is kept apart from the
    ''' m_Org* fields, so cancelling an edit returns to the values at BeginEdit, not to the last
    ''' accepted ones.
    ''' </summary>
    Private m_OldVendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldImport_Username_TX As String
    Private m_OldImport_Password_TX As String
    Private m_OldImport_Code_TX As String
    Private m_OldStore_Catalog_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name As String
    Private m_OldItems_Last_Request_ID As System.Nullable(Of Decimal)
    Private m_OldItems_LastUpdate_DT As System.Nullable(Of Date)
    Private m_OldCategory_Last_Request_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_LastUpdate_DT As System.Nullable(Of Date)
    Private m_OldNutrifacts_Last_Request_ID As System.Nullable(Of Decimal)
    Private m_OldNutrifacts_LastUpdate_DT As System.Nullable(Of Date)
    Private m_OldParent_Store_Catalog_ID As System.Nullable(Of Decimal)


    ''' <summary>
    ''' Starts an edit by copying every data property into m_Old*. The copy is taken only when no
    ''' edit is open, so repeated BeginEdit calls keep the first snapshot. Example: with Vendor_ID
    ''' 5, call BeginEdit and set 6, call BeginEdit again and set 7, then CancelEdit restores 5, not
    ''' 6.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            Me.m_OldVendor_Catalog_Header_ID = Vendor_Catalog_Header_ID
            Me.m_OldVendor_ID = Vendor_ID
            Me.m_OldName_TX = Name_TX
            Me.m_OldCreat_DT = Creat_DT
            Me.m_OldCreat_BY = Creat_BY
            Me.m_OldMod_DT = Mod_DT
            Me.m_OldMod_BY = Mod_BY
            Me.m_OldActiv_YN = Activ_YN
            Me.m_OldImport_Username_TX = Import_Username_TX
            Me.m_OldImport_Password_TX = Import_Password_TX
            Me.m_OldImport_Code_TX = Import_Code_TX
            Me.m_OldStore_Catalog_ID = Store_Catalog_ID
            Me.m_OldVendor_Name = Vendor_Name
            Me.m_OldItems_Last_Request_ID = Items_Last_Request_ID
            Me.m_OldItems_LastUpdate_DT = Items_LastUpdate_DT
            Me.m_OldCategory_Last_Request_ID = Category_Last_Request_ID
            Me.m_OldCategory_LastUpdate_DT = Category_LastUpdate_DT
            Me.m_OldNutrifacts_Last_Request_ID = Nutrifacts_Last_Request_ID
            Me.m_OldNutrifacts_LastUpdate_DT = Nutrifacts_LastUpdate_DT
            Me.m_OldParent_Store_Catalog_ID = Parent_Store_Catalog_ID
        End If
        ' Set after the check, so the flag is on whatever the earlier state was. It guards both
        ' this method and CancelEdit.
        Me.m_Editing = True
    End Sub


    ''' <summary>
    ''' Abandons an edit. Fields are written directly from the m_Old* snapshot, bypassing the
    ''' setters, so no NotifyPropertyChanged is raised for the restored values and a listener must
    ''' refresh itself.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Restores only when an edit is open; calling CancelEdit without BeginEdit leaves the
        ' values untouched, since m_Old* could be stale or empty.
        If Me.m_Editing Then
            ' Direct writes also skip the setters' emptiness rules, so each field gets back
            ' exactly what it held, keeping "" and Nothing distinct where a setter would treat
            ' them alike.
            Me.m_Vendor_Catalog_Header_ID = Me.m_OldVendor_Catalog_Header_ID
            Me.m_Vendor_ID = Me.m_OldVendor_ID
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Import_Username_TX = Me.m_OldImport_Username_TX
            Me.m_Import_Password_TX = Me.m_OldImport_Password_TX
            Me.m_Import_Code_TX = Me.m_OldImport_Code_TX
            Me.m_Store_Catalog_ID = Me.m_OldStore_Catalog_ID
            Me.m_Vendor_Name = Me.m_OldVendor_Name
            Me.m_Items_Last_Request_ID = Me.m_OldItems_Last_Request_ID
            Me.m_Items_LastUpdate_DT = Me.m_OldItems_LastUpdate_DT
            Me.m_Category_Last_Request_ID = Me.m_OldCategory_Last_Request_ID
            Me.m_Category_LastUpdate_DT = Me.m_OldCategory_LastUpdate_DT
            Me.m_Nutrifacts_Last_Request_ID = Me.m_OldNutrifacts_Last_Request_ID
            Me.m_Nutrifacts_LastUpdate_DT = Me.m_OldNutrifacts_LastUpdate_DT
            Me.m_Parent_Store_Catalog_ID = Me.m_OldParent_Store_Catalog_ID
        End If
        ' Runs whether or not an edit was open. A record flagged m_NewObject that has a ParentList
        ' is removed from that list, so cancelling a freshly added row discards it; with no
        ' ParentList nothing is removed.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

#End Region

#Region "Data Members and Public Properties (use Private m_X nd Public Property X for scalars)"
    ''' <summary>
    ''' Identifier carried to and from the dto. GetClone gives each clone a fresh Guid.NewGuid, so a
    ''' copy never shares its source's value. The setter raises no notification, and the value is
    ''' not part of the edit snapshot.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property


    ''' <summary>
    ''' Primary key column, and the value PkId returns. Its setter follows the three-branch rule
    ''' shared by every Nullable property here: it writes and notifies when the value goes from
    ''' empty to set, from set to empty, or between two different values. It does nothing when both
    ''' are empty or equal.
    ''' </summary>
    Private m_Vendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    Public Property Vendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing for an empty field, otherwise a new Nullable wrapping the same
            ' value, so the result equals the field either way.
            If Me.m_Vendor_Catalog_Header_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(Me.m_Vendor_Catalog_Header_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Example: field empty and Value 12 takes the first branch; field 12 and Value Nothing
            ' takes the second; field 12 and Value 13 takes the third; field 12 and Value 12
            ' matches none and raises no event. Decimal equality ignores trailing zeros, so
            ' setting 12.00 over 12 counts as unchanged and the stored scale stays as it was.
            If Value.HasValue And Me.m_Vendor_Catalog_Header_ID.HasValue = False Then
                Me.m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf Me.m_Vendor_Catalog_Header_ID.HasValue And Value.HasValue = False Then
                Me.m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Vendor_Catalog_Header_ID.HasValue) AndAlso (Not Value.Equals(Me.m_Vendor_Catalog_Header_ID)) Then
                Me.m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Vendor key. It uses the same nullable change rule as Vendor_Catalog_Header_ID, so only real
    ''' changes raise Vendor_ID notifications.
    ''' </summary>
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Vendor_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(Me.m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Me.m_Vendor_ID.HasValue = False Then
                Me.m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Me.m_Vendor_ID.HasValue And Value.HasValue = False Then
                Me.m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Vendor_ID.HasValue) AndAlso (Not Value.Equals(Me.m_Vendor_ID)) Then
                Me.m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Name text. String setters treat Nothing and "" alike through String.IsNullOrEmpty, so
    ''' switching between them is not a change. Example: with the field Nothing, setting "" matches
    ''' no branch and the field stays Nothing.
    ''' </summary>
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' First branch: a non-empty value over an empty field. Second: an empty value over a
            ' non-empty one, which stores whichever of Nothing or "" was passed. Third: two
            ' different non-empty values.
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Name_TX)) And String.IsNullOrEmpty(Value) Then
                Me.m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX)) AndAlso (Not Value.Equals(Me.m_Name_TX)) Then
                Me.m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creation date. Date equality compares the full date and time, so the same day with a
    ''' different time counts as a change.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of Date)
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(Me.m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Me.m_Creat_DT.HasValue = False Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Value.HasValue = False Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso Me.m_Creat_DT.HasValue) AndAlso (Not Value.Equals(Me.m_Creat_DT)) Then
                Me.m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creator text, following the same string rule as Name_TX, with empty and Nothing treated as
    ''' equal.
    ''' </summary>
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY)) AndAlso (Not Value.Equals(Me.m_Creat_BY)) Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Modification date with the same nullable change rule; assigning the value it already holds
    ''' raises no Mod_DT event.
    ''' </summary>
    Private m_Mod_DT As System.Nullable(Of Date)
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(Me.m_Mod_DT.Value
                )
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Me.m_Mod_DT.HasValue = False Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Value.HasValue = False Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso Me.m_Mod_DT.HasValue) AndAlso (Not Value.Equals(Me.m_Mod_DT)) Then
                Me.m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Modifier text. An assignment that differs only by being "" instead of Nothing neither writes
    ''' nor notifies.
    ''' </summary>
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY)) AndAlso (Not Value.Equals(Me.m_Mod_BY)) Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Active flag held as a string rather than a Boolean. The setter compares it ordinally, so "Y"
    ''' and "y" are different values, and nothing here limits it to particular letters.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso (Not Value.Equals(Me.m_Activ_YN)) Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Import user name, compared and notified with the same string rule as the other text columns.
    ''' </summary>
    Private m_Import_Username_TX As String
    Public Property Import_Username_TX() As String
        Get
            Return Me.m_Import_Username_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Import_Username_TX) Then
                Me.m_Import_Username_TX = Value
                NotifyPropertyChanged("Import_Username_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Import_Username_TX)) And String.IsNullOrEmpty(Value) Then
                Me.m_Import_Username_TX = Value
                NotifyPropertyChanged("Import_Username_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Import_Username_TX)) AndAlso (Not Value.Equals(Me.m_Import_Username_TX)) Then
                Me.m_Import_Username_TX = Value
                NotifyPropertyChanged("Import_Username_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Import password held as a plain string field. It follows the same change rule and, like
    ''' every other column, is copied into m_Old*, m_Org*, the dto and clones.
    ''' </summary>
    Private m_Import_Password_TX As String
    Public Property Import_Password_TX() As String
        Get
            Return Me.m_Import_Password_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Import_Password_TX) Then
                Me.m_Import_Password_TX = Value
                NotifyPropertyChanged("Import_Password_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Import_Password_TX)) And String.IsNullOrEmpty(Value) Then
                Me.m_Import_Password_TX = Value
                NotifyPropertyChanged("Import_Password_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Import_Password_TX)) AndAlso (Not Value.Equals(Me.m_Import_Password_TX)) Then
                Me.m_Import_Password_TX = Value
                NotifyPropertyChanged("Import_Password_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Import code text, with the same treatment of empty and Nothing as the other string setters.
    ''' </summary>
    Private m_Import_Code_TX As String
    Public Property Import_Code_TX() As String
        Get
            Return Me.m_Import_Code_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Import_Code_TX) Then
                Me.m_Import_Code_TX = Value
                NotifyPropertyChanged("Import_Code_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Import_Code_TX)) And String.IsNullOrEmpty(Value) Then
                Me.m_Import_Code_TX = Value
                NotifyPropertyChanged("Import_Code_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Import_Code_TX)) AndAlso (Not Value.Equals(Me.m_Import_Code_TX)) Then
                Me.m_Import_Code_TX = Value
                NotifyPropertyChanged("Import_Code_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Store catalog key, following the nullable Decimal change rule described at
    ''' Vendor_Catalog_Header_ID.
    ''' </summary>
    Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
    Public Property Store_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Store_Catalog_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(Me.m_Store_Catalog_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Me.m_Store_Catalog_ID.HasValue = False Then
                Me.m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Me.m_Store_Catalog_ID.HasValue And Value.HasValue = False Then
                Me.m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Store_Catalog_ID.HasValue) AndAlso (Not Value.Equals(Me.m_Store_Catalog_ID)) Then
                Me.m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Vendor name text, treated as an ordinary column here: it is set and notified only on a real
    ''' change.
    ''' </summary>
    Private m_Vendor_Name As String
    Public Property Vendor_Name() As String
        Get
            Return Me.m_Vendor_Name
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(Me.m_Vendor_Name) Then
                Me.m_Vendor_Name = Value
                NotifyPropertyChanged("Vendor_Name")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Vendor_Name)) And String.IsNullOrEmpty(Value) Then
                Me.m_Vendor_Name = Value
                NotifyPropertyChanged("Vendor_Name")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Name)) AndAlso (Not Value.Equals(Me.m_Vendor_Name)) Then
                Me.m_Vendor_Name = Value
                NotifyPropertyChanged("Vendor_Name")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last request id for items. Together with Items_LastUpdate_DT it forms a pair of columns that
    ''' this class stores independently, with no rule tying the two together.
    ''' </summary>
    Private m_Items_Last_Request_ID As System.Nullable(Of Decimal)
    Public Property Items_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Items_Last_Request_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(Me.m_Items_Last_Request_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Me.m_Items_Last_Request_ID.HasValue = False Then
                Me.m_Items_Last_Request_ID = Value
                NotifyPropertyChanged("Items_Last_Request_ID")
            ElseIf Me.m_Items_Last_Request_ID.HasValue And Value.HasValue = False Then
                Me.m_Items_Last_Request_ID = Value
                NotifyPropertyChanged("Items_Last_Request_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Items_Last_Request_ID.HasValue) AndAlso (Not Value.Equals(Me.m_Items_Last_Request_ID)) Then
                Me.m_Items_Last_Request_ID = Value
                NotifyPropertyChanged("Items_Last_Request_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last items update time, following the same nullable date rule as Creat_DT.
    ''' </summary>
    Private m_Items_LastUpdate_DT As System.Nullable(Of Date)
    Public Property Items_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Items_LastUpdate_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(Me.m_Items_LastUpdate_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Me.m_Items_LastUpdate_DT.HasValue = False Then
                Me.m_Items_LastUpdate_DT = Value
                NotifyPropertyChanged("Items_LastUpdate_DT")
            ElseIf Me.m_Items_LastUpdate_DT.HasValue And Value.HasValue = False Then
                Me.m_Items_LastUpdate_DT = Value
                NotifyPropertyChanged("Items_LastUpdate_DT")
            ElseIf (Value.HasValue AndAlso Me.m_Items_LastUpdate_DT.HasValue) AndAlso (Not Value.Equals(Me.m_Items_LastUpdate_DT)) Then
                Me.m_Items_LastUpdate_DT = Value
                NotifyPropertyChanged("Items_LastUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last request id for categories, following the nullable Decimal rule used for the keys above.
    ''' </summary>
    Private m_Category_Last_Request_ID As System.Nullable(Of Decimal)
    Public Property Category_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Category_Last_Request_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(Me.m_Category_Last_Request_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Me.m_Category_Last_Request_ID.HasValue = False Then
                Me.m_Category_Last_Request_ID = Value
                NotifyPropertyChanged("Category_Last_Request_ID")
            ElseIf Me.m_Category_Last_Request_ID.HasValue And Value.HasValue = False Then
                Me.m_Category_Last_Request_ID = Value
                NotifyPropertyChanged("Category_Last_Request_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Category_Last_Request_ID.HasValue) AndAlso (Not Value.Equals(Me.m_Category_Last_Request_ID)) Then
                Me.m_Category_Last_Request_ID = Value
                NotifyPropertyChanged("Category_Last_Request_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last category update time; it raises Category_LastUpdate_DT only when the stored date
    ''' actually changes.
    ''' </summary>
    Private m_Category_LastUpdate_DT As System.Nullable(Of Date)
    Public Property Category_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Category_LastUpdate_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(Me.m_Category_LastUpdate_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Me.m_Category_LastUpdate_DT.HasValue = False Then
                Me.m_Category_LastUpdate_DT = Value
                NotifyPropertyChanged("Category_LastUpdate_DT")
            ElseIf Me.m_Category_LastUpdate_DT.HasValue And Value.HasValue = False Then
                Me.m_Category_LastUpdate_DT = Value
                NotifyPropertyChanged("Category_LastUpdate_DT")
            ElseIf (Value.HasValue AndAlso Me.m_Category_LastUpdate_DT.HasValue) AndAlso (Not Value.Equals(Me.m_Category_LastUpdate_DT)) Then
                Me.m_Category_LastUpdate_DT = Value
                NotifyPropertyChanged("Category_LastUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last request id for nutrifacts, following the same nullable Decimal pattern.
    ''' </summary>
    Private m_Nutrifacts_Last_Request_ID As System.Nullable(Of Decimal)
    Public Property Nutrifacts_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Nutrifacts_Last_Request_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(Me.m_Nutrifacts_Last_Request_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Me.m_Nutrifacts_Last_Request_ID.HasValue = False Then
                Me.m_Nutrifacts_Last_Request_ID = Value
                NotifyPropertyChanged("Nutrifacts_Last_Request_ID")
            ElseIf Me.m_Nutrifacts_Last_Request_ID.HasValue And Value.HasValue = False Then
                Me.m_Nutrifacts_Last_Request_ID = Value
                NotifyPropertyChanged("Nutrifacts_Last_Request_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Nutrifacts_Last_Request_ID.HasValue) AndAlso (Not Value.Equals(Me.m_Nutrifacts_Last_Request_ID)) Then
                Me.m_Nutrifacts_Last_Request_ID = Value
                NotifyPropertyChanged("Nutrifacts_Last_Request_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last nutrifacts update time, following the same nullable date pattern.
    ''' </summary>
    Private m_Nutrifacts_LastUpdate_DT As System.Nullable(Of Date)
    Public Property Nutrifacts_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            If Me.m_Nutrifacts_LastUpdate_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(Me.m_Nutrifacts_LastUpdate_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Me.m_Nutrifacts_LastUpdate_DT.HasValue = False Then
                Me.m_Nutrifacts_LastUpdate_DT = Value
                NotifyPropertyChanged("Nutrifacts_LastUpdate_DT")
            ElseIf Me.m_Nutrifacts_LastUpdate_DT.HasValue And Value.HasValue = False Then
                Me.m_Nutrifacts_LastUpdate_DT = Value
                NotifyPropertyChanged("Nutrifacts_LastUpdate_DT")
            ElseIf (Value.HasValue AndAlso Me.m_Nutrifacts_LastUpdate_DT.HasValue) AndAlso (Not Value.Equals(Me.m_Nutrifacts_LastUpdate_DT)) Then
                Me.m_Nutrifacts_LastUpdate_DT = Value
                NotifyPropertyChanged("Nutrifacts_LastUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Parent store catalog key. As the last column, it is the last value copied in every mapping
    ''' method below.
    ''' </summary>
    Private m_Parent_Store_Catalog_ID As System.Nullable(Of Decimal)
    Public Property Parent_Store_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            If Me.m_Parent_Store_Catalog_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(Me.m_Parent_Store_Catalog_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Me.m_Parent_Store_Catalog_ID.HasValue = False Then
                Me.m_Parent_Store_Catalog_ID = Value
                NotifyPropertyChanged("Parent_Store_Catalog_ID")
            ElseIf Me.m_Parent_Store_Catalog_ID.HasValue And Value.HasValue = False Then
                Me.m_Parent_Store_Catalog_ID = Value
                NotifyPropertyChanged("Parent_Store_Catalog_ID")
            ElseIf (Value.HasValue AndAlso Me.m_Parent_Store_Catalog_ID.HasValue) AndAlso (Not Value.Equals(Me.m_Parent_Store_Catalog_ID)) Then
                Me.m_Parent_Store_Catalog_ID = Value
                NotifyPropertyChanged("Parent_Store_Catalog_ID")
            End If
        End Set
    End Property

#End Region

#Region "Readonly Properties"
    ''' <summary>
    ''' Baseline values written only by AcceptChanges in this class. The Original* properties return
    ''' them as stored and have no setter, so the baseline moves only by accepting. All are empty on
    ''' a new object until the first AcceptChanges.
    ''' </summary>
    Private m_OrgVendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalVendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgVendor_Catalog_Header_ID
        End Get
    End Property

    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgVendor_ID
        End Get
    End Property

    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    ''' <summary>
    ''' Compared with Creat_DT, this shows whether the creation date moved since the last accept.
    ''' </summary>
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgImport_Username_TX As String
    Public ReadOnly Property OriginalImport_Username_TX() As String
        Get
            Return Me.m_OrgImport_Username_TX
        End Get
    End Property

    ''' <summary>
    ''' Accepted import password: whatever string Import_Password_TX held at the last AcceptChanges.
    ''' </summary>
    Private m_OrgImport_Password_TX As String
    Public ReadOnly Property OriginalImport_Password_TX() As String
        Get
            Return Me.m_OrgImport_Password_TX
        End Get
    End Property

    Private m_OrgImport_Code_TX As String
    Public ReadOnly Property OriginalImport_Code_TX() As String
        Get
            Return Me.m_OrgImport_Code_TX
        End Get
    End Property

    Private m_OrgStore_Catalog_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalStore_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgStore_Catalog_ID
        End Get
    End Property

    Private m_OrgVendor_Name As String
    Public ReadOnly Property OriginalVendor_Name() As String
        Get
            Return Me.m_OrgVendor_Name
        End Get
    End Property

    Private m_OrgItems_Last_Request_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalItems_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgItems_Last_Request_ID
        End Get
    End Property

    Private m_OrgItems_LastUpdate_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalItems_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgItems_LastUpdate_DT
        End Get
    End Property

    Private m_OrgCategory_Last_Request_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalCategory_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgCategory_Last_Request_ID
        End Get
    End Property

    Private m_OrgCategory_LastUpdate_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalCategory_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgCategory_LastUpdate_DT
        End Get
    End Property

    Private m_OrgNutrifacts_Last_Request_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalNutrifacts_Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgNutrifacts_Last_Request_ID
        End Get
    End Property

    Private m_OrgNutrifacts_LastUpdate_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalNutrifacts_LastUpdate_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OrgNutrifacts_LastUpdate_DT
        End Get
    End Property

    Private m_OrgParent_Store_Catalog_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Last of the baseline properties; like the rest, it returns Nothing until AcceptChanges has
    ''' run at least once.
    ''' </summary>
    Public ReadOnly Property OriginalParent_Store_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgParent_Store_Catalog_ID
        End Get
    End Property

#End Region

#Region "IT_Database Methods and Properties"
    ''' <summary>
    ''' Override of the base key property. It returns the current Vendor_Catalog_Header_ID boxed as
    ''' Object, so it is Nothing while the header has no id and follows any reassignment of that
    ''' property.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Vendor_Catalog_Header_ID
        End Get
    End Property

#End Region
#Region "Data Mapping to Dto"

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorCatalogHeader)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fills this record from a dto. Values pass through the property setters, so only columns that
    ''' actually differ raise NotifyPropertyChanged, and a string column cannot move between Nothing
    ''' and "". With Accept True, AcceptChanges makes the loaded values the baseline; with False,
    ''' the m_Org* fields keep their earlier values. Child dtos load last, after the header fields
    ''' and baseline are in place.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorCatalogHeader, ByVal Accept As Boolean)
        Me.StartDataLoad()
        ' Keeps a reference to the incoming dto; GetDto later replaces it with a newly built one.
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' Only DtoGUID and IsDeleted are taken from the dto's state flags; the dto's IsInserted
        ' and HasChanges are not read here.
        Me.IsDeleted = dto.IsDeleted
        ' Going through the setter, the key raises Vendor_Catalog_Header_ID only when it differs
        ' from the key already held, so reloading the same row stays quiet for this column.
        Me.Vendor_Catalog_Header_ID = dto.Vendor_Catalog_Header_ID
        Me.Vendor_ID = dto.Vendor_ID
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Import_Username_TX = dto.Import_Username_TX
        Me.Import_Password_TX = dto.Import_Password_TX
        Me.Import_Code_TX = dto.Import_Code_TX
        Me.Store_Catalog_ID = dto.Store_Catalog_ID
        Me.Vendor_Name = dto.Vendor_Name
        Me.Items_Last_Request_ID = dto.Items_Last_Request_ID
        Me.Items_LastUpdate_DT = dto.Items_LastUpdate_DT
        Me.Category_Last_Request_ID = dto.Category_Last_Request_ID
        Me.Category_LastUpdate_DT = dto.Category_LastUpdate_DT
        Me.Nutrifacts_Last_Request_ID = dto.Nutrifacts_Last_Request_ID
        Me.Nutrifacts_LastUpdate_DT = dto.Nutrifacts_LastUpdate_DT
        Me.Parent_Store_Catalog_ID = dto.Parent_Store_Catalog_ID
        Me.EndDataLoad()
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs after the header columns and the optional AcceptChanges, so the header is complete
        ' before its children load.
        Me.LoadDataInChildDtos()
    End Sub

    Private m_Dto As PosCommon.dtoV_VendorCatalogHeader
    ''' <summary>
    ''' Builds a new dto from the current values on every call and stores it in m_Dto, replacing any
    ''' dto that LoadDataFromDto kept.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_VendorCatalogHeader
        m_Dto = New PosCommon.dtoV_VendorCatalogHeader
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' Insert wins over update: an inserted record sets only IsInserted. HasChanges is copied
        ' only for a record that is not inserted, and otherwise both keep the dto's initial
        ' values.
        If Me.IsInserted Then
            m_Dto.IsInserted = Me.IsInserted
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = Me.HasChanges
        End If
        ' Values come through the getters, so empty nullable columns go out as Nothing and strings
        ' go out exactly as stored.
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
        m_Dto.Vendor_Name = Me.Vendor_Name
        m_Dto.Items_Last_Request_ID = Me.Items_Last_Request_ID
        m_Dto.Items_LastUpdate_DT = Me.Items_LastUpdate_DT
        m_Dto.Category_Last_Request_ID = Me.Category_Last_Request_ID
        m_Dto.Category_LastUpdate_DT = Me.Category_LastUpdate_DT
        m_Dto.Nutrifacts_Last_Request_ID = Me.Nutrifacts_Last_Request_ID
        m_Dto.Nutrifacts_LastUpdate_DT = Me.Nutrifacts_LastUpdate_DT
        m_Dto.Parent_Store_Catalog_ID = Me.Parent_Store_Catalog_ID
        ' Runs after all header columns are set, by which point m_Dto already refers to the newly
        ' built dto.
        Me.GetChildDtos()
        Return m_Dto
    End Function

#End Region


#Region "Data Mapping to Clone"
    ''' <summary>
    ''' Copies the data columns onto a new record built with the parameterless constructor, giving
    ''' it a fresh DtoGUID. IsDeleted, Selected, UpdateStatus, Message, ParentList, the edit
    ''' snapshot and the baseline are not copied. Assignment goes through the setters, so the clone
    ''' raises a notification for each non-empty column, and because AcceptChanges is not called its
    ''' Original* values stay empty.
    ''' </summary>
    Public Function GetClone() As V_VendorCatalogHeader
        Dim objClone As New V_VendorCatalogHeader
        objClone.DtoGUID = System.Guid.NewGuid
        ' The key is copied too, so the clone carries the same Vendor_Catalog_Header_ID and PkId
        ' as its source.
        objClone.Vendor_Catalog_Header_ID = Me.Vendor_Catalog_Header_ID
        objClone.Vendor_ID = Me.Vendor_ID
        objClone.Name_TX = Me.Name_TX
        objClone.Creat_DT = Me.Creat_DT
        objClone.Creat_BY = Me.Creat_BY
        objClone.Mod_DT = Me.Mod_DT
        objClone.Mod_BY = Me.Mod_BY
        objClone.Activ_YN = Me.Activ_YN
        objClone.Import_Username_TX = Me.Import_Username_TX
        objClone.Import_Password_TX = Me.Import_Password_TX
        objClone.Import_Code_TX = Me.Import_Code_TX
        objClone.Store_Catalog_ID = Me.Store_Catalog_ID
        objClone.Vendor_Name = Me.Vendor_Name
        objClone.Items_Last_Request_ID = Me.Items_Last_Request_ID
        objClone.Items_LastUpdate_DT = Me.Items_LastUpdate_DT
        objClone.Category_Last_Request_ID = Me.Category_Last_Request_ID
        objClone.Category_LastUpdate_DT = Me.Category_LastUpdate_DT
        objClone.Nutrifacts_Last_Request_ID = Me.Nutrifacts_Last_Request_ID
        objClone.Nutrifacts_LastUpdate_DT = Me.Nutrifacts_LastUpdate_DT
        objClone.Parent_Store_Catalog_ID = Me.Parent_Store_Catalog_ID
        Return objClone
    End Function
#End Region

End Class
