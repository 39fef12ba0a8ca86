' Represents a transfer record between a source and a destination warehouse: its status, dates,
' audit fields and a collection of detail lines, moved to and from PosCommon.dtoTransfer objects.
' LoadDataFromDto copies a DTO in through the property setters, can accept the loaded values as
' the baseline, and then merges the DTO's line DTOs into TransferDtls. GetDto builds a fresh DTO
' with insert or change flags and attaches only the lines that are new, changed or deleted. Each
' field has three copies: the current value, an Old* snapshot used by BeginEdit and CancelEdit,
' and an Org* snapshot that only AcceptChanges updates. Setters raise NotifyPropertyChanged only
' when the value really changes, and they treat Nothing and empty strings as equal.
Imports GalriVik
Imports PosCommon

Public Class Transfer
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Each constructor creates this with this transfer as its owner, and LoadNew then adds it to
    ''' ChildCollections. Assigning a different collection through the TransferDtls setter changes
    ''' only this field, not the entry that LoadNew already put in ChildCollections.
    ''' </summary>
    Private m_TransferDtls As TransferDtlCollection
    Public Property TransferDtls() As TransferDtlCollection
        Get
            Return m_TransferDtls
        End Get
        Set(ByVal Value As TransferDtlCollection)
            m_TransferDtls = Value
        End Set
    End Property

    ''' <summary>
    ''' A plain flag with no change notification. It is not copied into the DTO, the edit snapshots
    ''' or GetClone, so it exists only on this instance.
    ''' </summary>
    Private m_Selected As Boolean = False
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal Value As Boolean)
            m_Selected = Value
        End Set
    End Property

    ''' <summary>
    ''' LoadNew registers the lines collection in ChildCollections, as the parameterized
    ''' constructor does too.
    ''' </summary>
    Public Sub New()
        ' The collection must exist before LoadNew runs, because LoadNew adds m_TransferDtls to
        ' ChildCollections. If the two lines were reversed, Nothing would be added.
        m_TransferDtls = New TransferDtlCollection(Me)

        LoadNew()
    End Sub
    ''' <summary>
    ''' Fields are assigned directly, bypassing the setters, so no notifications are raised. The
    ''' Original* values stay Nothing until AcceptChanges runs. LoadNew is called here, so
    ''' m_TransferDtls is added to ChildCollections by this constructor too.
    ''' </summary>
    Public Sub New(
                  ByVal nTransfer_ID As System.Nullable(Of Decimal),
                  ByVal nName_TX As String,
                  ByVal nRef_Transfer_Sts_CD As String,
                  ByVal nSource_Warehouse_ID As System.Nullable(Of Decimal),
                  ByVal nDestination_Warehouse_ID As System.Nullable(Of Decimal),
                  ByVal nTransfer_DT As System.Nullable(Of System.DateTime),
                  ByVal nCreat_DT As System.Nullable(Of System.DateTime),
                  ByVal nCreat_BY As String,
                  ByVal nMod_DT As System.Nullable(Of System.DateTime),
                  ByVal nMod_BY As String,
                  ByVal nActiv_YN As String,
                  ByVal nStatus As String,
                  ByVal nSourceWarehouseName As String,
                  ByVal nDestinationWarehouseName As String)

        ' Same order as the parameterless constructor: the collection is built first so that
        ' LoadNew registers a real instance.
        m_TransferDtls = New TransferDtlCollection(Me)
        LoadNew()

        m_Transfer_ID = nTransfer_ID
        m_Name_TX = nName_TX
        m_Ref_Transfer_Sts_CD = nRef_Transfer_Sts_CD
        m_Source_Warehouse_ID = nSource_Warehouse_ID
        m_Destination_Warehouse_ID = nDestination_Warehouse_ID
        m_Transfer_DT = nTransfer_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Status = nStatus
        m_SourceWarehouseName = nSourceWarehouseName
        m_DestinationWarehouseName = nDestinationWarehouseName

    End Sub


    ''' <summary>
    ''' Friend, so code in this assembly can set the owning list directly. CancelEdit uses it to
    ''' take a new, cancelled transfer out of its list.
    ''' </summary>
    Friend m_ParentList As TransferCollection
    Public Property ParentList() As TransferCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As TransferCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Each constructor calls this exactly once, after m_TransferDtls is created.
    ''' </summary>
    Public Overrides Sub LoadNew()
        Me.ChildCollections.Add(m_TransferDtls)

    End Sub

    ''' <summary>
    ''' Collects DTOs only for lines that are inserted or have changes, in collection order, and
    ''' then appends the lines in DeletedItems. Unchanged lines are left out. For example, with one
    ''' edited line, one new line, one untouched line and one deleted line, the array holds three
    ''' DTOs: edited, new, then deleted.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim dtoTransferDtls As New List(Of dtoTransferDtl)(
            Me.TransferDtls.Where(Function(d) d.HasChanges Or d.IsInserted).Select(Function(d) d.GetDto()))
        dtoTransferDtls.AddRange(
            Me.TransferDtls.DeletedItems.Select(Function(d) d.GetDto()))
        ' Writes into m_Dto, so m_Dto must already be the DTO being built. GetDto assigns it
        ' before calling this method.
        m_Dto.TransferDtls = dtoTransferDtls.ToArray()
    End Sub

    ''' <summary>
    ''' The status code and its display text are set separately, and nothing here keeps them in step
    ''' later. Today gives the local date at midnight. Because these go through the setters, each
    ''' one raises a notification only when it differs from the current value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Ref_Transfer_Sts_CD = "OPEN"
        Status = "Open"

        Transfer_DT = Today

        Activ_YN = "Y"
    End Sub

    Public Overrides Sub LoadDataInChildDtos()
        ' When the DTO carries no lines array, the existing lines stay as they are. An empty array
        ' is still passed to MergeDtos.
        If Not Me.m_Dto.TransferDtls Is Nothing Then
            Me.TransferDtls.MergeDtos(Me.m_Dto.TransferDtls)
        End If
    End Sub

    ''' <summary>
    ''' Copies every current field into its Org* counterpart before the base class runs its own
    ''' accept step, so the Original* properties show the values as they stood at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgTransfer_ID = m_Transfer_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Transfer_Sts_CD = m_Ref_Transfer_Sts_CD
        m_OrgSource_Warehouse_ID = m_Source_Warehouse_ID
        m_OrgDestination_Warehouse_ID = m_Destination_Warehouse_ID
        m_OrgTransfer_DT = m_Transfer_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStatus = m_Status
        m_OrgSourceWarehouseName = m_SourceWarehouseName
        m_OrgDestinationWarehouseName = m_DestinationWarehouseName
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. For example, after BeginEdit, a rename from A
        ' to B and a second BeginEdit, the snapshot still holds A, so CancelEdit goes back to A.
        If m_Editing = False Then
            m_OldTransfer_ID = m_Transfer_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Transfer_Sts_CD = m_Ref_Transfer_Sts_CD
            m_OldSource_Warehouse_ID = m_Source_Warehouse_ID
            m_OldDestination_Warehouse_ID = m_Destination_Warehouse_ID
            m_OldTransfer_DT = m_Transfer_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStatus = m_Status
            m_OldSourceWarehouseName = m_SourceWarehouseName
            m_OldDestinationWarehouseName = m_DestinationWarehouseName
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Fields are restored directly rather than through the setters, so no property change
        ' notifications are raised for the rolled-back values.
        If m_Editing Then
            m_Transfer_ID = m_OldTransfer_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Transfer_Sts_CD = m_OldRef_Transfer_Sts_CD
            m_Source_Warehouse_ID = m_OldSource_Warehouse_ID
            m_Destination_Warehouse_ID = m_OldDestination_Warehouse_ID
            m_Transfer_DT = m_OldTransfer_DT
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Status = m_OldStatus
            m_SourceWarehouseName = m_OldSourceWarehouseName
            m_DestinationWarehouseName = m_OldDestinationWarehouseName
        End If
        ' This check runs whether or not an edit was in progress. A new object whose edit is
        ' cancelled is taken out of its parent list when that list is set.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

    ''' <summary>
    ''' Holds the DTO most recently loaded or built. LoadDataInChildDtos reads its TransferDtls, and
    ''' GetChildDtos writes them.
    ''' </summary>
    Private m_Dto As PosCommon.dtoTransfer
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' No change notification. LoadDataFromDto copies it from the DTO and GetDto copies it back,
    ''' while GetClone gives the copy a new Guid.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Private m_Transfer_ID As System.Nullable(Of Decimal)
    Public Property Transfer_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns an empty Nullable when no ID is set, and otherwise a Nullable holding the
            ' same value.
            If m_Transfer_ID.HasValue = False Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Transfer_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three cases count as a change: unset to set, set to unset, and set to a different
            ' value. Setting Nothing over Nothing does nothing. Decimal equality ignores scale, so
            ' setting 1.00 over a stored 1.0 counts as equal and keeps 1.0.
            If Value.HasValue And Not m_Transfer_ID.HasValue Then
                m_Transfer_ID = Value
                NotifyPropertyChanged("Transfer_ID")
            ElseIf m_Transfer_ID.HasValue And Not Value.HasValue Then
                m_Transfer_ID = Value
                NotifyPropertyChanged("Transfer_ID")
            ElseIf Value.HasValue AndAlso m_Transfer_ID.HasValue AndAlso Value.Equals(m_Transfer_ID) = False Then
                m_Transfer_ID = Value
                NotifyPropertyChanged("Transfer_ID")
            End If
        End Set
    End Property
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same value, so setting "" over Nothing
            ' stores nothing and raises nothing, and the field stays Nothing. The reverse is also
            ' true: Nothing over "" keeps "". Non-empty values are compared with String.Equals,
            ' which is ordinal and case-sensitive, so "abc" over "ABC" is a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Value.Equals(m_Name_TX) = False Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Private m_Ref_Transfer_Sts_CD As String
    Public Property Ref_Transfer_Sts_CD() As String
        Get
            Return m_Ref_Transfer_Sts_CD
        End Get
        Set(ByVal Value As String)
            ' LoadDefaults sets this to "OPEN". This setter does not touch Status, so the code and
            ' the display text are updated independently.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD) Then
                m_Ref_Transfer_Sts_CD = Value
                NotifyPropertyChanged("Ref_Transfer_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Transfer_Sts_CD = Value
                NotifyPropertyChanged("Ref_Transfer_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD) AndAlso Value.Equals(m_Ref_Transfer_Sts_CD) = False Then
                m_Ref_Transfer_Sts_CD = Value
                NotifyPropertyChanged("Ref_Transfer_Sts_CD")
            End If
        End Set
    End Property
    Private m_Source_Warehouse_ID As System.Nullable(Of Decimal)
    Public Property Source_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If m_Source_Warehouse_ID.HasValue = False Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Source_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Follows the same three-case rule as Transfer_ID, with a value comparison. Nothing in
            ' this class links this ID to SourceWarehouseName.
            If Value.HasValue And Not m_Source_Warehouse_ID.HasValue Then
                m_Source_Warehouse_ID = Value
                NotifyPropertyChanged("Source_Warehouse_ID")
            ElseIf m_Source_Warehouse_ID.HasValue And Not Value.HasValue Then
                m_Source_Warehouse_ID = Value
                NotifyPropertyChanged("Source_Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Source_Warehouse_ID.HasValue AndAlso Value.Equals(m_Source_Warehouse_ID) = False Then
                m_Source_Warehouse_ID = Value
                NotifyPropertyChanged("Source_Warehouse_ID")
            End If
        End Set
    End Property
    Private m_Destination_Warehouse_ID As System.Nullable(Of Decimal)
    Public Property Destination_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If m_Destination_Warehouse_ID.HasValue = False Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Destination_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Destination_Warehouse_ID.HasValue Then
                m_Destination_Warehouse_ID = Value
                NotifyPropertyChanged("Destination_Warehouse_ID")
            ElseIf m_Destination_Warehouse_ID.HasValue And Not Value.HasValue Then
                m_Destination_Warehouse_ID = Value
                NotifyPropertyChanged("Destination_Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Destination_Warehouse_ID.HasValue AndAlso Value.Equals(m_Destination_Warehouse_ID) = False Then
                m_Destination_Warehouse_ID = Value
                NotifyPropertyChanged("Destination_Warehouse_ID")
            End If
        End Set
    End Property
    Private m_Transfer_DT As System.Nullable(Of System.DateTime)
    Public Property Transfer_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_Transfer_DT.HasValue = False Then
                Return New System.Nullable(Of System.DateTime)
            Else
                Return New System.Nullable(Of System.DateTime)(m_Transfer_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' DateTime equality compares ticks only and ignores Kind, so a value with the same
            ' ticks but a different Kind counts as unchanged and the stored Kind stays.
            If Value.HasValue And Not m_Transfer_DT.HasValue Then
                m_Transfer_DT = Value
                NotifyPropertyChanged("Transfer_DT")
            ElseIf m_Transfer_DT.HasValue And Not Value.HasValue Then
                m_Transfer_DT = Value
                NotifyPropertyChanged("Transfer_DT")
            ElseIf Value.HasValue AndAlso m_Transfer_DT.HasValue AndAlso Value.Equals(m_Transfer_DT) = False Then
                m_Transfer_DT = Value
                NotifyPropertyChanged("Transfer_DT")
            End If
        End Set
    End Property
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_Creat_DT.HasValue = False Then
                Return New System.Nullable(Of System.DateTime)
            Else
                Return New System.Nullable(Of System.DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' Follows the same rule as Transfer_DT. The value is only stored here and is not
            ' stamped automatically by any method in this class.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Follows the Name_TX rule, so clearing this with either Nothing or "" raises at most
            ' one notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Value.Equals(m_Creat_BY) = False Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_Mod_DT.HasValue = False Then
                Return New System.Nullable(Of System.DateTime)
            Else
                Return New System.Nullable(Of System.DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' Follows the Transfer_DT rule. Like Creat_DT, nothing in this class sets it
            ' automatically.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Private m_Mod_BY As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Value.Equals(m_Mod_BY) = False Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' LoadDefaults sets this to "Y". Like the other strings, clearing it to "" when it is
            ' already Nothing is not a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Value.Equals(m_Activ_YN) = False Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults sets this to "Open" alongside Ref_Transfer_Sts_CD. Changing one of them through
    ''' its setter leaves the other as it is.
    ''' </summary>
    Private m_Status As String
    Public Property Status() As String
        Get
            Return m_Status
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Status) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(m_Status) And String.IsNullOrEmpty(Value) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Value.Equals(m_Status) = False Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            End If
        End Set
    End Property
    Private m_SourceWarehouseName As String
    Public Property SourceWarehouseName() As String
        Get
            Return m_SourceWarehouseName
        End Get
        Set(ByVal Value As String)
            ' Stored independently of Source_Warehouse_ID. Changing the ID does not update this
            ' name.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SourceWarehouseName) Then
                m_SourceWarehouseName = Value
                NotifyPropertyChanged("SourceWarehouseName")
            ElseIf Not String.IsNullOrEmpty(m_SourceWarehouseName) And String.IsNullOrEmpty(Value) Then
                m_SourceWarehouseName = Value
                NotifyPropertyChanged("SourceWarehouseName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SourceWarehouseName) AndAlso Value.Equals(m_SourceWarehouseName) = False Then
                m_SourceWarehouseName = Value
                NotifyPropertyChanged("SourceWarehouseName")
            End If
        End Set
    End Property
    Private m_DestinationWarehouseName As String
    Public Property DestinationWarehouseName() As String
        Get
            Return m_DestinationWarehouseName
        End Get
        Set(ByVal Value As String)
            ' Stored independently of Destination_Warehouse_ID and follows the same
            ' empty-equals-Nothing rule as the other string setters.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_DestinationWarehouseName) Then
                m_DestinationWarehouseName = Value
                NotifyPropertyChanged("DestinationWarehouseName")
            ElseIf Not String.IsNullOrEmpty(m_DestinationWarehouseName) And String.IsNullOrEmpty(Value) Then
                m_DestinationWarehouseName = Value
                NotifyPropertyChanged("DestinationWarehouseName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_DestinationWarehouseName) AndAlso Value.Equals(m_DestinationWarehouseName) = False Then
                m_DestinationWarehouseName = Value
                NotifyPropertyChanged("DestinationWarehouseName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Snapshot fields for BeginEdit and CancelEdit. They are separate from the Org* fields, so
    ''' cancelling an edit does not change what the Original* properties report.
    ''' </summary>
    Private m_OldTransfer_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldRef_Transfer_Sts_CD As String
    Private m_OldSource_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_OldDestination_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_OldTransfer_DT As System.Nullable(Of System.DateTime)
    Private m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStatus As String
    Private m_OldSourceWarehouseName As String
    Private m_OldDestinationWarehouseName As String

    ''' <summary>
    ''' The baseline fields that AcceptChanges sets. There are no setters, so only AcceptChanges
    ''' changes them.
    ''' </summary>
    Private m_OrgTransfer_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalTransfer_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgTransfer_ID
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property
    Private m_OrgRef_Transfer_Sts_CD As String
    Public ReadOnly Property OriginalRef_Transfer_Sts_CD() As String
        Get
            Return Me.m_OrgRef_Transfer_Sts_CD
        End Get
    End Property
    Private m_OrgSource_Warehouse_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalSource_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgSource_Warehouse_ID
        End Get
    End Property
    Private m_OrgDestination_Warehouse_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalDestination_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_OrgDestination_Warehouse_ID
        End Get
    End Property
    Private m_OrgTransfer_DT As System.Nullable(Of System.DateTime)
    Public ReadOnly Property OriginalTransfer_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OrgTransfer_DT
        End Get
    End Property
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of System.DateTime)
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
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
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
    Private m_OrgStatus As String
    Public ReadOnly Property OriginalStatus() As String
        Get
            Return Me.m_OrgStatus
        End Get
    End Property
    Private m_OrgSourceWarehouseName As String
    Public ReadOnly Property OriginalSourceWarehouseName() As String
        Get
            Return Me.m_OrgSourceWarehouseName
        End Get
    End Property
    Private m_OrgDestinationWarehouseName As String
    Public ReadOnly Property OriginalDestinationWarehouseName() As String
        Get
            Return Me.m_OrgDestinationWarehouseName
        End Get
    End Property

    ''' <summary>
    ''' Boxing a Nullable with no value yields Nothing, so PkId is Nothing for a transfer that has
    ''' no ID yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Transfer_ID
        End Get
    End Property

    ''' <summary>
    ''' Accept defaults to True, so the loaded values become the baseline returned by the Original*
    ''' properties.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTransfer)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoTransfer, ByVal Accept As Boolean)
        ' The field assignments sit between StartDataLoad and EndDataLoad, and AcceptChanges runs
        ' only after EndDataLoad.
        Me.StartDataLoad()
        Me.m_Dto = dto
        ' dto is used here without a check, so passing Nothing throws a NullReferenceException
        ' before any field changes.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' These go through the setters, so values equal to the current ones are skipped. For
        ' example, loading a Name_TX of Nothing over a stored "" leaves "", and each real change
        ' raises its notification.
        Me.Transfer_ID = dto.Transfer_ID
        Me.Name_TX = dto.Name_TX
        Me.Ref_Transfer_Sts_CD = dto.Ref_Transfer_Sts_CD
        Me.Source_Warehouse_ID = dto.Source_Warehouse_ID
        Me.Destination_Warehouse_ID = dto.Destination_Warehouse_ID
        Me.Transfer_DT = dto.Transfer_DT
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Status = dto.Status
        Me.SourceWarehouseName = dto.SourceWarehouseName
        Me.DestinationWarehouseName = dto.DestinationWarehouseName

        Me.EndDataLoad()
        ' With Accept False, the loaded values remain pending changes and the Original* properties
        ' keep their earlier values.
        If Accept Then Me.AcceptChanges()

        ' Child lines are merged last, after the parent fields are set and, when requested,
        ' accepted. The merge uses the m_Dto assigned above.
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoTransfer

        ' Each call builds a new DTO and replaces m_Dto, so any DTO returned earlier is no longer
        ' the one GetChildDtos writes into.
        Me.m_Dto = New PosCommon.dtoTransfer()
        Me.m_Dto.DtoGUID = Me.DtoGUID

        Me.m_Dto.IsDeleted = Me.IsDeleted


        ' IsInserted takes precedence: a new transfer is flagged only as inserted, even if it also
        ' has changes. An unchanged existing transfer gets neither flag.
        If Me.IsInserted() Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges() Then
            Me.m_Dto.HasChanges = True
        End If


        Me.m_Dto.Transfer_ID = Me.Transfer_ID
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.Ref_Transfer_Sts_CD = Me.Ref_Transfer_Sts_CD
        Me.m_Dto.Source_Warehouse_ID = Me.Source_Warehouse_ID
        Me.m_Dto.Destination_Warehouse_ID = Me.Destination_Warehouse_ID
        Me.m_Dto.Transfer_DT = Me.Transfer_DT
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Status = Me.Status
        Me.m_Dto.SourceWarehouseName = Me.SourceWarehouseName
        Me.m_Dto.DestinationWarehouseName = Me.DestinationWarehouseName

        ' Runs last because it attaches the line DTOs to the m_Dto built above.
        Me.GetChildDtos()

        Return Me.m_Dto
    End Function

    Public Function GetClone() As Transfer
        ' The initializer goes through the setters on a new Transfer, so the clone gets
        ' default-free values, a new DtoGUID and an empty lines collection. Its Original* values
        ' stay Nothing. Transfer_ID is copied, so the clone reports the same PkId. IsDeleted,
        ' Selected and ParentList are not copied.
        Return New Transfer() With {
            .DtoGUID = System.Guid.NewGuid(),
            .Transfer_ID = Me.Transfer_ID,
            .Name_TX = Me.Name_TX,
            .Ref_Transfer_Sts_CD = Me.Ref_Transfer_Sts_CD,
            .Source_Warehouse_ID = Me.Source_Warehouse_ID,
            .Destination_Warehouse_ID = Me.Destination_Warehouse_ID,
            .Transfer_DT = Me.Transfer_DT,
            .Creat_DT = Me.Creat_DT,
            .Creat_BY = Me.Creat_BY,
            .Mod_DT = Me.Mod_DT,
            .Mod_BY = Me.Mod_BY,
            .Activ_YN = Me.Activ_YN,
            .Status = Me.Status,
            .SourceWarehouseName = Me.SourceWarehouseName,
            .DestinationWarehouseName = Me.DestinationWarehouseName
        }
    End Function

End Class
