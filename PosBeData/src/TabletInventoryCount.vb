' Holds one inventory count record as an editable business object and moves it to and from
' dtoTabletInventoryCount. Each column is kept in three copies: the current field, an Old copy
' taken by BeginEdit and put back by CancelEdit, and an Org copy set by AcceptChanges and read
' through the Original properties. Property setters store a value and raise NotifyPropertyChanged
' only when it differs from what is held. LoadDataFromDto fills the columns through those setters
' between StartDataLoad and EndDataLoad and then optionally accepts them. GetDto builds a fresh
' DTO carrying insert or change flags, and GetClone copies the current values into a new instance.
Imports PosCommon

Public Class TabletInventoryCount
    Inherits GalriVik.BaseBizDataObject

#Region "Declarations"

    ''' <summary>
    ''' Identity carried to and from the DTO. GetClone gives every copy a new Guid, so it tells
    ''' instances apart, not records.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO read by LoadDataFromDto or built by GetDto; each GetDto call replaces it with a new
    ''' object.
    ''' </summary>
    Private m_Dto As dtoTabletInventoryCount
    ''' <summary>
    ''' Current column values, read and written through the public properties below.
    ''' </summary>
    Private m_Inventory_Count_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Ref_Count_Sts_CD As String
    Private m_Inventory_Count_DT As Nullable(Of DateTime)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Local_Inventory_Count_ID As String
    ''' <summary>
    ''' Old copies are written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldInventory_Count_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldRef_Count_Sts_CD As String
    Private m_OldInventory_Count_DT As Nullable(Of DateTime)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldLocal_Inventory_Count_ID As String
    ''' <summary>
    ''' Org copies are written only by AcceptChanges, so they stay Nothing until it first runs.
    ''' </summary>
    Private m_OrgInventory_Count_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgRef_Count_Sts_CD As String
    Private m_OrgInventory_Count_DT As Nullable(Of DateTime)
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgLocal_Inventory_Count_ID As String

#End Region

#Region " Class Specific Code "

    ''' <summary>
    ''' GetClone's object initializer goes through this constructor, so LoadNew runs before any
    ''' copied value is applied.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns fields directly, bypassing the setters: no change notifications are raised, LoadNew
    ''' is not called, and the Old and Org copies stay Nothing until BeginEdit or AcceptChanges.
    ''' </summary>
    Public Sub New(nInventory_Count_ID As Nullable(Of Decimal),
                   nName_TX As String,
                   nRef_Count_Sts_CD As String,
                   nInventory_Count_DT As Nullable(Of DateTime),
                   nCreat_DT As Nullable(Of DateTime),
                   nCreat_BY As String,
                   nMod_DT As Nullable(Of DateTime),
                   nMod_BY As String,
                   nActiv_YN As String,
                   nLocal_Inventory_Count_ID As String)
        m_Inventory_Count_ID = nInventory_Count_ID
        m_Name_TX = nName_TX
        m_Ref_Count_Sts_CD = nRef_Count_Sts_CD
        m_Inventory_Count_DT = nInventory_Count_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Local_Inventory_Count_ID = nLocal_Inventory_Count_ID
    End Sub

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a new object
    ''' from its list.
    ''' </summary>
    Friend m_ParentList As TabletInventoryCountCollection
    Public Property ParentList() As TabletInventoryCountCollection
        Get
            Return m_ParentList
        End Get
        Set(value As TabletInventoryCountCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Org copies are taken before the base call, so once this returns the Original properties
    ''' match the current values.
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
        m_OrgLocal_Inventory_Count_ID = m_Local_Inventory_Count_ID
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard keeps the first snapshot across repeated calls: BeginEdit, Name_TX "A" to "B",
    ''' BeginEdit again, then CancelEdit restores "A", not "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not m_Editing) Then
            m_OldInventory_Count_ID = m_Inventory_Count_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Count_Sts_CD = m_Ref_Count_Sts_CD
            m_OldInventory_Count_DT = m_Inventory_Count_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldLocal_Inventory_Count_ID = m_Local_Inventory_Count_ID
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Values are put back straight into the fields, not through the setters, so restoring raises
    ''' no NotifyPropertyChanged.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_Inventory_Count_ID = m_OldInventory_Count_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Count_Sts_CD = m_OldRef_Count_Sts_CD
            m_Inventory_Count_DT = m_OldInventory_Count_DT
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Local_Inventory_Count_ID = m_OldLocal_Inventory_Count_ID
        End If
        ' This check does not depend on m_Editing: a new object with a parent list is removed on
        ' any CancelEdit call, even without a prior BeginEdit.
        If (m_NewObject And (Not m_ParentList Is Nothing)) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property


    Public Property Inventory_Count_ID() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Count_ID
        End Get
        Set(value As Nullable(Of Decimal))
            ' Three cases cover null to value, value to null, and value to a different value; null
            ' to null stores nothing. Decimal equality compares numeric value, so setting 5.00
            ' over a stored 5.0 matches, keeps 5.0 and raises nothing.
            If (value.HasValue And (Not m_Inventory_Count_ID.HasValue)) Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf (m_Inventory_Count_ID.HasValue And (Not value.HasValue)) Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf (value.HasValue AndAlso m_Inventory_Count_ID.HasValue) AndAlso (Not value.Equals(m_Inventory_Count_ID)) Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Nothing and "" count as the same here: with m_Name_TX Nothing, setting "" matches no
            ' branch, so the field stays Nothing and no event fires. Non-empty values compare
            ' ordinally, so "a" over "A" counts as a change.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Ref_Count_Sts_CD() As String
        Get
            Return m_Ref_Count_Sts_CD
        End Get
        Set(value As String)
            ' Same empty-equals-Nothing rule as Name_TX, so a status code cannot be switched
            ' between Nothing and "" through this setter.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Count_Sts_CD)) Then
                m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD) And String.IsNullOrEmpty(value)) Then
                m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD)) AndAlso (Not value.Equals(m_Ref_Count_Sts_CD)) Then
                m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            End If
        End Set
    End Property

    Public Property Inventory_Count_DT() As Nullable(Of DateTime)
        Get
            Return m_Inventory_Count_DT
        End Get
        Set(value As Nullable(Of DateTime))
            ' DateTime equality compares ticks only, so a value that differs from the stored one
            ' only in Kind matches and is not stored.
            If (value.HasValue And (Not m_Inventory_Count_DT.HasValue)) Then
                m_Inventory_Count_DT = value
                NotifyPropertyChanged("Inventory_Count_DT")
            ElseIf (m_Inventory_Count_DT.HasValue And (Not value.HasValue)) Then
                m_Inventory_Count_DT = value
                NotifyPropertyChanged("Inventory_Count_DT")
            ElseIf (value.HasValue AndAlso m_Inventory_Count_DT.HasValue) AndAlso (Not value.Equals(m_Inventory_Count_DT)) Then
                m_Inventory_Count_DT = value
                NotifyPropertyChanged("Inventory_Count_DT")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            ' Follows the Inventory_Count_DT rule; LoadDataFromDto and GetClone both set this
            ' through here, so loading the same date again raises nothing.
            If (value.HasValue And (Not m_Creat_DT.HasValue)) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And (Not value.HasValue)) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue) AndAlso (Not value.Equals(m_Creat_DT)) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            ' Empty-equals-Nothing rule as in Name_TX; comparison is case-sensitive.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not value.Equals(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            ' Same ticks-only comparison as Inventory_Count_DT.
            If (value.HasValue And (Not m_Mod_DT.HasValue)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And (Not value.HasValue)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue AndAlso m_Mod_DT.HasValue) AndAlso (Not value.Equals(m_Mod_DT)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            ' Same string rule as Name_TX.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not value.Equals(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Any non-empty text is accepted; the setter does not restrict the value to particular
            ' letters.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not value.Equals(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Local_Inventory_Count_ID() As String
        Get
            Return m_Local_Inventory_Count_ID
        End Get
        Set(value As String)
            ' Same string rule as Name_TX; a "" from a DTO leaves a Nothing field as Nothing.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Local_Inventory_Count_ID)) Then
                m_Local_Inventory_Count_ID = value
                NotifyPropertyChanged("Local_Inventory_Count_ID")
            ElseIf (Not String.IsNullOrEmpty(m_Local_Inventory_Count_ID) And String.IsNullOrEmpty(value)) Then
                m_Local_Inventory_Count_ID = value
                NotifyPropertyChanged("Local_Inventory_Count_ID")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Local_Inventory_Count_ID)) AndAlso (Not value.Equals(m_Local_Inventory_Count_ID)) Then
                m_Local_Inventory_Count_ID = value
                NotifyPropertyChanged("Local_Inventory_Count_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Original values are those at the last AcceptChanges, or Nothing if it never ran; comparing
    ''' them with the current properties shows what changed since.
    ''' </summary>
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

    Public ReadOnly Property OriginalLocal_Inventory_Count_ID() As String
        Get
            Return m_OrgLocal_Inventory_Count_ID
        End Get
    End Property

    ''' <summary>
    ''' Boxing a Nullable(Of Decimal) with no value yields Nothing, so a record without
    ''' Inventory_Count_ID reports no key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Inventory_Count_ID
        End Get
    End Property

#End Region
#Region " Data Transfer "

    Public Sub LoadDataFromDto(dto As dtoTabletInventoryCount)
        ' Accepts by default, so the loaded values become the originals.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing; reading dto.DtoGUID would throw a NullReferenceException.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoTabletInventoryCount, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are set before the columns so the identity and delete state are in
        ' place while the column values load.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Each column passes through its setter, so only columns whose value differs from the
        ' current one raise NotifyPropertyChanged.
        Inventory_Count_ID = dto.Inventory_Count_ID
        Name_TX = dto.Name_TX
        Ref_Count_Sts_CD = dto.Ref_Count_Sts_CD
        Inventory_Count_DT = dto.Inventory_Count_DT
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Local_Inventory_Count_ID = dto.Local_Inventory_Count_ID
        EndDataLoad()
        ' Accepting after EndDataLoad makes the loaded values the Org copies; with Accept False
        ' the Org copies keep whatever the last AcceptChanges stored.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are handled only after this object's own columns are loaded and, if asked,
        ' accepted.
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As dtoTabletInventoryCount
        ' A new DTO is built on every call, so changing the returned object does not alter an
        ' earlier one.
        m_Dto = New dtoTabletInventoryCount

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted wins: an inserted object with edits sends only IsInserted, and HasChanges is
        ' left at the DTO's default.
        If (IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (HasChanges) Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Inventory_Count_ID = Inventory_Count_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Count_Sts_CD = Ref_Count_Sts_CD
        m_Dto.Inventory_Count_DT = Inventory_Count_DT
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Local_Inventory_Count_ID = Local_Inventory_Count_ID
        ' Called after m_Dto holds this object's columns, so GetChildDtos works on the DTO just
        ' built.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As TabletInventoryCount
        ' The copy gets a new DtoGUID and the current column values; IsDeleted, the Org copies,
        ' ParentList and m_Dto are not copied. Because the initializer goes through the setters
        ' after LoadNew, a column left empty here stays as LoadNew leaves it.
        Return New TabletInventoryCount With {
          .DtoGUID = Guid.NewGuid(),
          .Inventory_Count_ID = Inventory_Count_ID,
          .Name_TX = Name_TX,
          .Ref_Count_Sts_CD = Ref_Count_Sts_CD,
          .Inventory_Count_DT = Inventory_Count_DT,
          .Creat_DT = Creat_DT,
          .Creat_BY = Creat_BY,
          .Mod_DT = Mod_DT,
          .Mod_BY = Mod_BY,
          .Activ_YN = Activ_YN,
          .Local_Inventory_Count_ID = Local_Inventory_Count_ID
        }
    End Function

#End Region
End Class
