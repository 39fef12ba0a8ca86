' Holds one accounting item record as an editable business object with change notification, a
' snapshot for cancelling an edit, and a set of accepted original values. Values come in from a
' dtoAccountingItem through LoadDataFromDto and are changed through the property setters, which
' raise NotifyPropertyChanged only when a value really changes. GetDto sends them back out.
' BeginEdit copies the current fields into the Old fields and CancelEdit restores them, while
' AcceptChanges copies them into the Org fields that the Original properties expose. A new item
' whose edit is cancelled removes itself from the AccountingItemCollection held in ParentList.
Imports PosCommon

Public Class AccountingItem
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Copied to and from the dto so the dto can be matched with this object; it is not part of the
    ''' edit snapshot or the originals.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto read by LoadDataFromDto or built by GetDto; GetDto replaces it with a new instance
    ''' on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoAccountingItem

    ''' <summary>
    ''' Current values; the Old fields hold the BeginEdit snapshot and the Org fields hold the
    ''' values at the last AcceptChanges.
    ''' </summary>
    Private m_Accounting_Item_ID As System.Nullable(Of Decimal)
    Private m_Accounting_Item_TX As System.String
    Private m_Name_TX As System.String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As System.String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As System.String
    Private m_Activ_YN As System.String

    ''' <summary>
    ''' Goes through the Activ_YN setter rather than the field, so the default raises a change
    ''' notification like any other edit.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        'Inserte default values in Constructor
        Activ_YN = "Y"
    End Sub

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly and skips the setters, so no notification is raised and LoadNew
    ''' is not called; the Org fields stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nAccounting_Item_ID As System.Nullable(Of Decimal), ByVal nAccounting_Item_TX As System.String, ByVal nName_TX As System.String, ByVal nCreat_DT As System.Nullable(Of System.DateTime), ByVal nCreat_BY As System.String, ByVal nMod_DT As System.Nullable(Of System.DateTime), ByVal nMod_BY As System.String, ByVal nActiv_YN As System.String)
        m_Accounting_Item_ID = nAccounting_Item_ID
        m_Accounting_Item_TX = nAccounting_Item_TX
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

#Region "Campos Adicionales "
    'https://msdn.microsoft.com/es-es/library/ms229614(v=vs.110).aspx
    Friend m_ParentList As AccountingItemCollection

    ''' <summary>
    ''' Set by the owning collection; CancelEdit needs it to drop a new item that is abandoned.
    ''' </summary>
    Public Property ParentList() As AccountingItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As AccountingItemCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Makes the current values the new baseline reported by the Original properties, then lets the
    ''' base class finish its own bookkeeping.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgAccounting_Item_ID = m_Accounting_Item_ID
        m_OrgAccounting_Item_TX = m_Accounting_Item_TX
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit, so calling it again during an open
        ' edit keeps the values from before the edit began.
        If Not m_Editing Then
            'Solo se aceptan cambios al finalizar la edición del objeto
            m_OldAccounting_Item_ID = m_Accounting_Item_ID
            m_OldAccounting_Item_TX = m_Accounting_Item_TX
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot only while an edit is open, so a CancelEdit without a
    ''' BeginEdit leaves the values unchanged.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Accounting_Item_ID = m_OldAccounting_Item_ID
            m_Accounting_Item_TX = m_OldAccounting_Item_TX
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' Runs even when no edit is open: a new item is removed from its parent list on any
        ' cancel, and an item with no ParentList is simply left alone.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Closes the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns a value equal to the field, or Nothing when it has no value; PkId reads
    ''' this property.
    ''' </summary>
    Public Property Accounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Accounting_Item_ID.HasValue Then Return Nothing
            Return New System.Nullable(Of Decimal)(m_Accounting_Item_ID.Value)
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' The three branches together raise the notification only on a real change: empty to
            ' value, value to empty, or one value to a different one. For example, setting 5 while
            ' 5 is stored raises nothing.
            If value.HasValue And Not m_Accounting_Item_ID.HasValue Then
                m_Accounting_Item_ID = value
                MyBase.NotifyPropertyChanged("Accounting_Item_ID")
                Return
            End If
            If m_Accounting_Item_ID.HasValue And Not value.HasValue Then
                m_Accounting_Item_ID = value
                MyBase.NotifyPropertyChanged("Accounting_Item_ID")
                Return
            End If
            ' Equals on the Nullable compares the underlying Decimal values, so 1.0 and 1.00 count
            ' as equal and raise no notification.
            If value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso (Not value.Equals(m_Accounting_Item_ID)) Then
                m_Accounting_Item_ID = value
                MyBase.NotifyPropertyChanged("Accounting_Item_ID")
            End If
        End Set
    End Property

    Public Property Accounting_Item_TX() As System.String
        Get
            Return m_Accounting_Item_TX
        End Get
        Set(ByVal value As System.String)
            ' Nothing and "" count as the same empty value. Setting "" while the field is Nothing
            ' matches no branch, so the field stays Nothing and no notification fires. Setting ""
            ' over "A" stores "" through the second branch.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Item_TX) Then
                m_Accounting_Item_TX = value
                MyBase.NotifyPropertyChanged("Accounting_Item_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Accounting_Item_TX) And String.IsNullOrEmpty(value) Then
                m_Accounting_Item_TX = value
                MyBase.NotifyPropertyChanged("Accounting_Item_TX")
                Return
            End If
            ' String.Equals is ordinal and case-sensitive here, so changing "abc" to "ABC" counts
            ' as a change.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Item_TX) AndAlso Not value.Equals(m_Accounting_Item_TX) Then
                m_Accounting_Item_TX = value
                MyBase.NotifyPropertyChanged("Accounting_Item_TX")
            End If
        End Set
    End Property

    Public Property Name_TX() As System.String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-branch rule as Accounting_Item_ID; DateTime values that are equal raise
    ''' nothing.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return New System.Nullable(Of System.DateTime)(m_Creat_DT.Value)
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
                Return
            End If
            If m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
                Return
            End If
            If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso (Not value.Equals(m_Creat_DT)) Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As System.String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return New System.Nullable(Of System.DateTime)(m_Mod_DT.Value)
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
                Return
            End If
            If m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
                Return
            End If
            If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso (Not value.Equals(m_Mod_DT)) Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As System.String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same empty-string rule as the other text properties. Because the comparison is
    ''' case-sensitive, "y" over "Y" raises a notification.
    ''' </summary>
    Public Property Activ_YN() As System.String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As System.String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Edit snapshot filled by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Dim m_OldAccounting_Item_ID As System.Nullable(Of Decimal)
    Dim m_OldAccounting_Item_TX As System.String
    Dim m_OldName_TX As System.String
    Dim m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Dim m_OldCreat_BY As System.String
    Dim m_OldMod_DT As System.Nullable(Of System.DateTime)
    Dim m_OldMod_BY As System.String
    Dim m_OldActiv_YN As System.String

    ''' <summary>
    ''' Accepted values written only by AcceptChanges; they are Nothing until the first call.
    ''' </summary>
    Private m_OrgAccounting_Item_ID As System.Nullable(Of Decimal)
    Private m_OrgAccounting_Item_TX As System.String
    Private m_OrgName_TX As System.String
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OrgCreat_BY As System.String
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMod_BY As System.String
    Private m_OrgActiv_YN As System.String


    ''' <summary>
    ''' Gives the value as it was at the last AcceptChanges, which lets callers compare it with the
    ''' current Accounting_Item_ID.
    ''' </summary>
    Public ReadOnly Property OriginalAccounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            OriginalAccounting_Item_ID = m_OrgAccounting_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Item_TX() As System.String
        Get
            OriginalAccounting_Item_TX = m_OrgAccounting_Item_TX
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As System.String
        Get
            OriginalName_TX = m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of System.DateTime)
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As System.String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As System.String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As System.String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' Boxes the nullable key, so it gives Nothing when Accounting_Item_ID has no value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Accounting_Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and marks the loaded values as accepted.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoAccountingItem)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Values are assigned through the setters between StartDataLoad and
    ''' EndDataLoad, so the empty-string and equality rules of each setter still decide what gets
    ''' stored.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoAccountingItem, ByVal Accept As Boolean)
        MyBase.StartDataLoad()
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Goes through the setter, so a dto with no key value clears a key that is already set,
        ' because the setter's value-to-empty branch applies.
        Accounting_Item_ID = dto.Accounting_Item_ID
        Accounting_Item_TX = dto.Accounting_Item_TX
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        MyBase.EndDataLoad()

        ' With Accept set to False the Org fields keep their earlier values, so the Original
        ' properties still report what was there before this load.
        If Accept Then Me.AcceptChanges()

        ' Runs after AcceptChanges, so the child loading happens once this item's own fields are
        ' already settled.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh dto from the current property values and sets m_Dto to it before the child
    ''' dtos are gathered.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoAccountingItem
        m_Dto = New PosCommon.dtoAccountingItem

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted item is flagged only as inserted; HasChanges is left unset on the dto even
        ' if the item was edited after insertion.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then m_Dto.HasChanges = True
        End If
        m_Dto.Accounting_Item_ID = Accounting_Item_ID
        m_Dto.Accounting_Item_TX = Accounting_Item_TX
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Called after every field is copied, so the child step works with a fully filled m_Dto.
        Me.GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies only the eight data values through the setters. DtoGUID, ParentList, the Org values
    ''' and the edit state are not carried over.
    ''' </summary>
    Public Function GetClone() As AccountingItem
        ' The parameterless constructor runs LoadNew, so the copy starts as a new object before
        ' the values are set.
        GetClone = New AccountingItem
        GetClone.Accounting_Item_ID = Accounting_Item_ID
        GetClone.Accounting_Item_TX = Accounting_Item_TX
        GetClone.Name_TX = Name_TX
        GetClone.Creat_DT = Creat_DT
        GetClone.Creat_BY = Creat_BY
        GetClone.Mod_DT = Mod_DT
        GetClone.Mod_BY = Mod_BY
        ' Goes through the setter, so an empty Activ_YN in the source clears any value the clone
        ' already holds, and a source value equal to the clone's raises no notification.
        GetClone.Activ_YN = Activ_YN
    End Function


End Class
