' Holds an inventory count header with its collection of count lines, keeping three sets of its
' field values: current, the pre-edit Old snapshot and the accepted Org snapshot. Data comes in
' through LoadDataFromDto, which sets properties between StartDataLoad and EndDataLoad, optionally
' accepts them, and then merges line DTOs into InventoryCountDtls. Data goes out through GetDto,
' which builds a fresh DTO and attaches only changed, inserted or deleted lines through
' GetChildDtos. BeginEdit and CancelEdit save and restore the Old snapshot, and a new object that
' is cancelled is removed from its parent list. The two calculated totals are recomputed from the
' lines on every read, and UpdateTotals raises change notifications for them.
Imports System.Collections.ObjectModel
Imports GalriVik
Imports PosCommon
Imports PosCommon.ClsMisc

Public Class InventoryCount
    Inherits BaseBizDataObject

#Region " Attribute Variables "
    ''' <summary>
    ''' Lines of the count. Each constructor creates this collection with this object as its owner,
    ''' then LoadNew registers it in ChildCollections.
    ''' </summary>
    Private m_InventoryCountDtls As InventoryCountDtlCollection
    ''' <summary>
    ''' DTO identity, copied in by LoadDataFromDto and copied back out by GetDto.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO loaded or built. GetChildDtos writes line DTOs into it and LoadDataInChildDtos
    ''' reads lines from it, so it must be set before either of them runs.
    ''' </summary>
    Private m_Dto As dtoInventoryCount
    Private m_Inventory_Count_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Ref_Count_Sts_CD As String
    Private m_Inventory_Count_DT As Nullable(Of DateTime)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Status As String

    'Previous value variables
    Private m_OldInventory_Count_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Together with the Old ID above, these hold the snapshot that BeginEdit takes and CancelEdit
    ''' restores; nothing else reads them.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldRef_Count_Sts_CD As String
    Private m_OldInventory_Count_DT As Nullable(Of DateTime)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStatus As String

    'Original value variables
    Private m_OrgInventory_Count_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Together with the Org ID above, these are written only by AcceptChanges and are exposed
    ''' through the Original properties as the last accepted state.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgRef_Count_Sts_CD As String
    Private m_OrgInventory_Count_DT As Nullable(Of DateTime)
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStatus As String

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can set it without going through ParentList.
    ''' CancelEdit removes a new, cancelled object from this list.
    ''' </summary>
    Friend m_ParentList As InventoryCountCollection

#End Region

    ''' <summary>
    ''' Defaults for a new count: status code OPEN, display status Open, count date today at
    ''' midnight, and active flag Y. These are set through the properties, so each one notifies if
    ''' it changes the value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Ref_Count_Sts_CD = "OPEN"
        Status = "Open"
        Inventory_Count_DT = Today
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' The two calculated totals have no backing fields and never notify on their own. Call this
    ''' after lines change so that bound views read the totals again.
    ''' </summary>
    Public Sub UpdateTotals()
        NotifyPropertyChanged("InventoryCountInventoryItemsTotalValue")
        NotifyPropertyChanged("InventoryCountDocTotalValue")
    End Sub
    ''' <summary>
    ''' Registers the line collection with the base ChildCollections. The constructors call this
    ''' after creating m_InventoryCountDtls, because the field is Nothing until then.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ChildCollections.Add(m_InventoryCountDtls)
    End Sub

    ''' <summary>
    ''' Unchanged lines are left out, so the array carries only lines to persist. For example, 5
    ''' lines with 1 edited, 1 added and 1 removed give an array of 3. m_Dto must already exist, as
    ''' GetDto ensures.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim allObjects As New List(Of dtoInventoryCountDtl)
        allObjects.AddRange((From d In InventoryCountDtls Where d.HasChanges Or d.IsInserted Select d.GetDto))
        allObjects.AddRange((From d In InventoryCountDtls.DeletedItems Select d.GetDto))
        m_Dto.InventoryCountDtls = allObjects.ToArray
    End Sub
    ''' <summary>
    ''' A DTO whose line array is Nothing leaves the current lines untouched instead of clearing
    ''' them.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If Not m_Dto.InventoryCountDtls Is Nothing Then
            Me.InventoryCountDtls.MergeDtos(m_Dto.InventoryCountDtls)
        End If
    End Sub

#Region " Child Collection Properties "
    Public Property InventoryCountDtls() As InventoryCountDtlCollection
        Get
            Return m_InventoryCountDtls
        End Get
        Set(ByVal Value As InventoryCountDtlCollection)
            m_InventoryCountDtls = Value
        End Set
    End Property
#End Region

#Region " Calculated Read-Only Objects "
    ''' <summary>
    ''' Adds ExtCost over every line except those whose item code is NONINVEN, on each read. For
    ''' example, lines with ExtCost 10 and 4, where the 4 is NONINVEN, give 10. Declared without a
    ''' type, so callers receive an Object holding a Decimal.
    ''' </summary>
    Public ReadOnly Property InventoryCountInventoryItemsTotalValue
        Get
            Dim total As Decimal = 0.0
            For Each idtl As InventoryCountDtl In Me.InventoryCountDtls
                If idtl.Ref_Item_CD <> "NONINVEN" Then
                    total += idtl.ExtCost
                End If
            Next
            Return total
        End Get
    End Property

    ''' <summary>
    ''' Multiplies quantity by cost itself instead of using ExtCost, and includes NONINVEN lines.
    ''' Lines with no quantity, zero quantity or no cost are skipped. For example, 3 at 2.50, 0 at
    ''' 9, and 4 with no cost give 7.50.
    ''' </summary>
    Public ReadOnly Property InventoryCountDocTotalValue
        Get
            Dim total As Decimal = 0.0
            For Each idtl As InventoryCountDtl In Me.InventoryCountDtls
                If (idtl.Qty_NR.HasValue AndAlso idtl.Qty_NR <> 0) AndAlso (idtl.Cost_NR.HasValue) AndAlso IsNumeric(idtl.Cost_NR) Then
                    total += (idtl.Qty_NR * idtl.Cost_NR)
                End If
            Next
            Return total
        End Get
    End Property

#End Region

    ''' <summary>
    ''' The line collection is created before LoadNew so the registered collection is not Nothing.
    ''' Defaults are not loaded here; LoadDefaults is separate.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.m_InventoryCountDtls = New InventoryCountDtlCollection(Me)

        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes fields directly and bypasses the setters, so nothing is notified and the original
    ''' values stay empty until AcceptChanges. LoadNew is called after the lines are created, so
    ''' they are added to ChildCollections.
    ''' </summary>
    Public Sub New(ByVal nInventory_Count_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nRef_Count_Sts_CD As String, ByVal nInventory_Count_DT As Nullable(Of DateTime), ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStatus As String)
        MyBase.New()
        Me.m_InventoryCountDtls = New InventoryCountDtlCollection(Me)
        LoadNew()

        m_Inventory_Count_ID = nInventory_Count_ID
        m_Name_TX = nName_TX
        m_Ref_Count_Sts_CD = nRef_Count_Sts_CD
        m_Inventory_Count_DT = nInventory_Count_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Status = nStatus
    End Sub

    Public Property ParentList() As InventoryCountCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As InventoryCountCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current field into the Org snapshot and then lets the base class finish
    ''' accepting. Afterwards each Original property equals its current value.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInventory_Count_ID = m_Inventory_Count_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Count_Sts_CD = m_Ref_Count_Sts_CD
        m_OrgInventory_Count_DT = m_Inventory_Count_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStatus = m_Status
        Call MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so a second BeginEdit keeps the values from
    ''' before the first one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldInventory_Count_ID = m_Inventory_Count_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Count_Sts_CD = m_Ref_Count_Sts_CD
            m_OldInventory_Count_DT = m_Inventory_Count_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStatus = m_Status
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Fields are restored directly, so no change notification is raised. The parent-list removal
    ''' does not depend on an edit being open: any object flagged new is removed when it has a
    ''' parent list.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Inventory_Count_ID = m_OldInventory_Count_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Count_Sts_CD = m_OldRef_Count_Sts_CD
            m_Inventory_Count_DT = m_OldInventory_Count_DT
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Status = m_OldStatus
        End If
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#Region " Public Properties "
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Notifies only when a value appears, is cleared, or differs, so assigning an equal value
    ''' raises nothing. The getter returns Nothing when there is no value. The other nullable
    ''' properties follow the same pattern.
    ''' </summary>
    Public Property Inventory_Count_ID() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_Count_ID.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Count_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Count_ID.HasValue Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf m_Inventory_Count_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_Count_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Count_ID) Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Strings follow the same pattern, except that null and empty count as equal. Changing Nothing
    ''' to an empty string or back neither stores nor notifies, and the field keeps its previous
    ''' empty form. Equals is case-sensitive, so "open" replacing "OPEN" does notify.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Set to OPEN by LoadDefaults together with Status. The two are separate fields, and nothing
    ''' here keeps them in step.
    ''' </summary>
    Public Property Ref_Count_Sts_CD() As String
        Get
            Return m_Ref_Count_Sts_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Count_Sts_CD) Then
                m_Ref_Count_Sts_CD = Value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Count_Sts_CD = Value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD) AndAlso Not Value.Equals(m_Ref_Count_Sts_CD) Then
                m_Ref_Count_Sts_CD = Value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            End If
        End Set
    End Property
    Public Property Inventory_Count_DT() As Nullable(Of DateTime)
        Get
            If Not m_Inventory_Count_DT.HasValue Then
                Return Nothing
            Else
                Return m_Inventory_Count_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Inventory_Count_DT.HasValue Then
                m_Inventory_Count_DT = Value
                NotifyPropertyChanged("Inventory_Count_DT")
            ElseIf m_Inventory_Count_DT.HasValue And Not Value.HasValue Then
                m_Inventory_Count_DT = Value
                NotifyPropertyChanged("Inventory_Count_DT")
            ElseIf Value.HasValue AndAlso m_Inventory_Count_DT.HasValue AndAlso Not Value.Equals(m_Inventory_Count_DT) Then
                m_Inventory_Count_DT = Value
                NotifyPropertyChanged("Inventory_Count_DT")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not Value.Equals(m_Status) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            End If
        End Set
    End Property

#End Region

#Region " OriginalValue Properties "
    Public ReadOnly Property OriginalInventory_Count_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Count_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Count_Sts_CD() As String
        Get
            Return m_OrgRef_Count_Sts_CD
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Count_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgInventory_Count_DT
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
    Public ReadOnly Property OriginalStatus() As String
        Get
            Return m_OrgStatus
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Key reported to the base class. It is Nothing until the count has an ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Inventory_Count_ID
        End Get
    End Property

    ''' <summary>
    ''' Always accepts, so the loaded values become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryCount)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' m_Dto is stored first so that LoadDataInChildDtos can read its lines at the end. Values pass
    ''' through the setters, so empty strings and repeated values are filtered as those setters
    ''' describe. Lines are merged only after AcceptChanges has run.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryCount, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Inventory_Count_ID = dto.Inventory_Count_ID
        Name_TX = dto.Name_TX
        Ref_Count_Sts_CD = dto.Ref_Count_Sts_CD
        Inventory_Count_DT = dto.Inventory_Count_DT
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Status = dto.Status

        EndDataLoad()

        If Accept Then AcceptChanges()

        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Replaces m_Dto with a new DTO on every call, which GetChildDtos then fills with lines. An
    ''' inserted object is marked IsInserted only; HasChanges is set only for objects that are not
    ''' inserted, so a DTO never carries both flags.
    ''' </summary>
    Public Function GetDto() As dtoInventoryCount
        m_Dto = New dtoInventoryCount
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        If Me.IsInserted Then m_Dto.IsInserted = True Else If HasChanges Then m_Dto.HasChanges = True
        m_Dto.Inventory_Count_ID = Inventory_Count_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Count_Sts_CD = Ref_Count_Sts_CD
        m_Dto.Inventory_Count_DT = Inventory_Count_DT
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Status = Status
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies header values through the setters into a fresh object. Lines, DtoGUID, IsDeleted, the
    ''' Original snapshot and the parent list are not copied. Because the target starts empty, each
    ''' non-empty value raises a notification on the clone.
    ''' </summary>
    Public Function GetClone() As InventoryCount
        Dim sp As New InventoryCount
        sp.Inventory_Count_ID = Me.Inventory_Count_ID
        sp.Name_TX = Me.Name_TX
        sp.Ref_Count_Sts_CD = Me.Ref_Count_Sts_CD
        sp.Inventory_Count_DT = Me.Inventory_Count_DT
        sp.Creat_DT = Me.Creat_DT
        sp.Creat_BY = Me.Creat_BY
        sp.Mod_DT = Me.Mod_DT
        sp.Mod_BY = Me.Mod_BY
        sp.Activ_YN = Me.Activ_YN
        sp.Status = Me.Status
        Return sp
    End Function
End Class
