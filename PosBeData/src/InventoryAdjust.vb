' Holds one inventory adjustment header and its detail lines, and moves them to and from
' dtoInventoryAdjust transfer objects. LoadDataFromDto writes each DTO field through the property
' setters between StartDataLoad and EndDataLoad. It can then accept those values as originals, and
' it finally merges the DTO's detail lines into InventoryAdjustDtls. GetDto works the other way
' and sends only the lines that are inserted, changed or deleted. Each header field has three
' copies: the live value, an edit snapshot that BeginEdit takes and CancelEdit restores, and the
' accepted value that AcceptChanges writes and the Original* properties expose.
Imports GalriVik.CoreConstants
Imports GalriVik
Imports System.Data.Common
Imports System.Xml.Serialization
Imports PosCommon

Public Class InventoryAdjust
    Inherits BaseBizDataObject

#Region "Member Variables"

#Region "Collections"
    ''' <summary>
    ''' Detail lines owned by this header. Both constructors create them with Me as owner, and
    ''' LoadNew registers them in ChildCollections. Replacing them through the InventoryAdjustDtls
    ''' setter does not change what ChildCollections holds.
    ''' </summary>
    Private m_InventoryAdjustDtls As InventoryAdjustDtlCollection
#End Region

    ''' <summary>
    ''' Identity carried unchanged between this object and its DTO. LoadDataFromDto copies it in and
    ''' GetDto copies it out, while GetClone leaves it at its default on the copy.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last DTO loaded or built. GetChildDtos writes the detail array into it and
    ''' LoadDataInChildDtos reads it, so LoadDataFromDto or GetDto must have set it before either of
    ''' them runs.
    ''' </summary>
    Private m_Dto As dtoInventoryAdjust
    Private m_Inventory_Adjust_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Ref_Adjust_Sts_CD As String
    Private m_Inventory_Adjust_DT As Nullable(Of Date)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Status As String

#End Region

#Region "Base Object Methods"

    ''' <summary>
    ''' Defaults go through the property setters, so each one raises a change notification. The
    ''' status code starts at OPEN, Status at Open, the adjustment date at today with no time part,
    ''' and Activ_YN at Y.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Ref_Adjust_Sts_CD = "OPEN"
        Status = "Open"
        Inventory_Adjust_DT = Today
        Activ_YN = "Y"
    End Sub

    Public Overrides Sub LoadNew()
        ' Registers the detail collection with the base object's child list. m_InventoryAdjustDtls
        ' must already be assigned, or Nothing would be registered, which is why both constructors
        ' create the collection first.
        ChildCollections.Add(m_InventoryAdjustDtls)
    End Sub

    Public Overrides Sub GetChildDtos()
        ' Builds the detail payload sent with the header: lines that are inserted or carry
        ' changes, followed by lines removed from the collection. Unchanged lines are left out,
        ' and with nothing pending the DTO gets an empty array rather than Nothing.
        Dim dtokids As New List(Of dtoInventoryAdjustDtl)
        dtokids.AddRange((From d In InventoryAdjustDtls
                            Where d.HasChanges Or d.IsInserted
                            Select d.GetDto))
        dtokids.AddRange((From d In InventoryAdjustDtls.DeletedItems
                            Select d.GetDto))
        m_Dto.InventoryAdjustDtls = dtokids.ToArray
    End Sub

    Public Overrides Sub LoadDataInChildDtos()

        ' A DTO without a detail array leaves the current lines untouched. Otherwise MergeDtos
        ' folds the incoming lines into the existing collection instead of replacing it.
        If Not m_Dto.InventoryAdjustDtls Is Nothing Then
            InventoryAdjustDtls.MergeDtos(m_Dto.InventoryAdjustDtls)
        End If
    End Sub

#End Region

#Region "Collections"
    Public Property InventoryAdjustDtls() As InventoryAdjustDtlCollection
        Get
            Return m_InventoryAdjustDtls
        End Get
        Set(ByVal Value As InventoryAdjustDtlCollection)
            m_InventoryAdjustDtls = Value
        End Set
    End Property
#End Region

#Region "Constructors"

    ''' <summary>
    ''' Parameterless form, also used by GetClone. The collection is created before LoadNew so that
    ''' the registration receives a real instance.
    ''' </summary>
    Public Sub New()
        m_InventoryAdjustDtls = New InventoryAdjustDtlCollection(Me)
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are assigned directly, so no notifications are raised and the Original* values stay
    ''' Nothing until AcceptChanges runs. This constructor calls LoadNew after creating the lines.
    ''' </summary>
    Public Sub New(ByVal nInventory_Adjust_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nRef_Adjust_Sts_CD As String, ByVal nInventory_Adjust_DT As Nullable(Of Date), ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStatus As String)

#Region "Constructor - Initialize Collections"
        m_InventoryAdjustDtls = New InventoryAdjustDtlCollection(Me)
        LoadNew()
#End Region

        m_Inventory_Adjust_ID = nInventory_Adjust_ID
        m_Name_TX = nName_TX
        m_Ref_Adjust_Sts_CD = nRef_Adjust_Sts_CD
        m_Inventory_Adjust_DT = nInventory_Adjust_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Status = nStatus

    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Collection that holds this header. CancelEdit uses it to remove a cancelled new object, and
    ''' it stays Nothing unless a caller sets it or writes the Friend field.
    ''' </summary>
    Public Property ParentList() As InventoryAdjustCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As InventoryAdjustCollection)
            m_ParentList = Value
        End Set
    End Property
    Friend m_ParentList As InventoryAdjustCollection

    Public Overrides Sub AcceptChanges()

        ' Copies every live value into the Org* fields before the base call, so the Original*
        ' properties report the state just accepted.
        m_OrgInventory_Adjust_ID = m_Inventory_Adjust_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Adjust_Sts_CD = m_Ref_Adjust_Sts_CD
        m_OrgInventory_Adjust_DT = m_Inventory_Adjust_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStatus = m_Status
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit of an edit session takes the snapshot, so repeated calls keep
        ' the values from when editing began. For example, with Name_TX set to A: BeginEdit, set
        ' B, BeginEdit again, then CancelEdit restores A.
        If Not m_Editing Then
            m_OldInventory_Adjust_ID = m_Inventory_Adjust_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Adjust_Sts_CD = m_Ref_Adjust_Sts_CD
            m_OldInventory_Adjust_DT = m_Inventory_Adjust_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStatus = m_Status
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()


        ' The snapshot is written straight into the fields, so the restored values raise no change
        ' notifications.
        If m_Editing Then
            m_Inventory_Adjust_ID = m_OldInventory_Adjust_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Adjust_Sts_CD = m_OldRef_Adjust_Sts_CD
            m_Inventory_Adjust_DT = m_OldInventory_Adjust_DT
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Status = m_OldStatus
        End If

        ' A new object is removed from its parent list even when no edit was in progress, because
        ' this check does not depend on m_Editing.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If

        m_Editing = False
    End Sub


#Region "Properties"
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Inventory_Adjust_ID() As Nullable(Of Decimal)
        Get
            ' Returns a new Nullable holding the same value, or Nothing when the ID is unset.
            If Not m_Inventory_Adjust_ID.HasValue Then Return Nothing Else Return New Nullable(Of Decimal)(m_Inventory_Adjust_ID.Value)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Notifies only on a real change: unset to set, set to unset, or two different values.
            ' Assigning the same value, or Nothing over Nothing, changes nothing and raises
            ' nothing.
            If (Value.HasValue And Not m_Inventory_Adjust_ID.HasValue) Then
                m_Inventory_Adjust_ID = Value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            ElseIf (m_Inventory_Adjust_ID.HasValue And Not Value.HasValue) Then
                m_Inventory_Adjust_ID = Value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            ElseIf (Value.HasValue AndAlso m_Inventory_Adjust_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Adjust_ID)) Then
                m_Inventory_Adjust_ID = Value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same unset value. Setting empty over
            ' Nothing leaves the field Nothing with no notification, while setting empty over A
            ' stores the empty string and notifies. Set values are compared with String.Equals,
            ' which is case-sensitive, so OPEN to open counts as a change. The other string
            ' properties below follow the same rule.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Ref_Adjust_Sts_CD() As String
        Get
            Return m_Ref_Adjust_Sts_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Adjust_Sts_CD)) Then
                m_Ref_Adjust_Sts_CD = Value
                NotifyPropertyChanged("Ref_Adjust_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Adjust_Sts_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Adjust_Sts_CD = Value
                NotifyPropertyChanged("Ref_Adjust_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Adjust_Sts_CD) AndAlso Not Value.Equals(m_Ref_Adjust_Sts_CD)) Then
                m_Ref_Adjust_Sts_CD = Value
                NotifyPropertyChanged("Ref_Adjust_Sts_CD")
            End If
        End Set
    End Property
    Public Property Inventory_Adjust_DT() As Nullable(Of Date)
        Get
            If Not m_Inventory_Adjust_DT.HasValue Then Return Nothing Else Return New Nullable(Of Date)(m_Inventory_Adjust_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Same three-way rule as Inventory_Adjust_ID. Date equality includes the time of day,
            ' so the same date at another time counts as a change and notifies.
            If (Value.HasValue And Not m_Inventory_Adjust_DT.HasValue) Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf (m_Inventory_Adjust_DT.HasValue And Not Value.HasValue) Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf (Value.HasValue AndAlso m_Inventory_Adjust_DT.HasValue AndAlso Not Value.Equals(m_Inventory_Adjust_DT)) Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then Return Nothing Else Return New Nullable(Of Date)(m_Creat_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT)) Then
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
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing Else Return New Nullable(Of Date)(m_Mod_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT)) Then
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
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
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
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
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
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Status)) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf (Not String.IsNullOrEmpty(m_Status) And String.IsNullOrEmpty(Value)) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Status) AndAlso Not Value.Equals(m_Status)) Then
                m_Status = Value
                NotifyPropertyChanged("Status")
            End If
        End Set
    End Property

#End Region

#End Region

#Region "Original Properties"
    ''' <summary>
    ''' Edit snapshot written by BeginEdit and read back by CancelEdit. Nothing else in the class
    ''' reads these fields.
    ''' </summary>
    Private m_OldInventory_Adjust_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldRef_Adjust_Sts_CD As String
    Private m_OldInventory_Adjust_DT As Nullable(Of Date)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStatus As String

    ''' <summary>
    ''' Accepted values, written only by AcceptChanges and read only by the Original* properties
    ''' below.
    ''' </summary>
    Private m_OrgInventory_Adjust_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgRef_Adjust_Sts_CD As String
    Private m_OrgInventory_Adjust_DT As Nullable(Of Date)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStatus As String

    Public ReadOnly Property OriginalInventory_Adjust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Adjust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Adjust_Sts_CD() As String
        Get
            Return m_OrgRef_Adjust_Sts_CD
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Adjust_DT() As Nullable(Of Date)
        Get
            Return m_OrgInventory_Adjust_DT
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
    Public ReadOnly Property OriginalStatus() As String
        Get
            Return m_OrgStatus
        End Get
    End Property


#End Region

#Region "Methods"

#Region "  GetPkValue  "
    ''' <summary>
    ''' The key comes from Inventory_Adjust_ID. An unset ID boxes to Nothing, so a header that has
    ''' not been saved has no key value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Inventory_Adjust_ID
        End Get
    End Property
#End Region

    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryAdjust)
        ' Accepts the loaded values as the originals by default.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryAdjust, ByVal Accept As Boolean)
        ' dto must not be Nothing, because its fields are read without a check. Each field goes
        ' through its setter, so the null-versus-empty rule applies: a DTO with an empty Name_TX
        ' leaves a Nothing field as Nothing, and equal values raise no notification.
        StartDataLoad()
        ' Kept so that LoadDataInChildDtos can read this DTO's detail lines after the header is
        ' loaded.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Inventory_Adjust_ID = dto.Inventory_Adjust_ID
        Name_TX = dto.Name_TX
        Ref_Adjust_Sts_CD = dto.Ref_Adjust_Sts_CD
        Inventory_Adjust_DT = dto.Inventory_Adjust_DT
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Status = dto.Status
        EndDataLoad()
        ' Accepting before the details are merged makes the Original* values match the DTO header.
        ' With Accept False, the Original* values keep whatever they held before.
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoInventoryAdjust
        ' Each call builds a fresh DTO and replaces m_Dto, so the GetChildDtos call below writes
        ' into this DTO and not into an older one.
        m_Dto = New dtoInventoryAdjust
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes priority: an inserted object never reports HasChanges in its DTO, and an
        ' object that is neither inserted nor changed sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Inventory_Adjust_ID = Inventory_Adjust_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Adjust_Sts_CD = Ref_Adjust_Sts_CD
        m_Dto.Inventory_Adjust_DT = Inventory_Adjust_DT
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Status = Status


        ' Must run after m_Dto is replaced, because it writes the detail array into m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function

#End Region

#Region "GetClone"
    Public Function GetClone() As InventoryAdjust
        ' The copy starts from the parameterless constructor, so it has its own empty detail
        ' collection. Header values are set through the copy's setters, which raises notifications
        ' on it. DtoGUID, IsDeleted, the detail lines and the Original* values are not copied.
        Dim clone As New InventoryAdjust
        With clone
            .Inventory_Adjust_ID = Inventory_Adjust_ID
            .Name_TX = Name_TX
            .Ref_Adjust_Sts_CD = Ref_Adjust_Sts_CD
            .Inventory_Adjust_DT = Inventory_Adjust_DT
            .Creat_DT = Creat_DT
            .Creat_BY = Creat_BY
            .Mod_DT = Mod_DT
            .Mod_BY = Mod_BY
            .Activ_YN = Activ_YN
            .Status = Status
        End With
        Return clone
    End Function

#End Region


End Class
