' Holds one punch-type reference record as an editable business object with change notification,
' edit rollback and an accepted baseline, and converts it to and from a dtoRefPunchType. Each
' column is kept in three copies: the current value, the value captured by BeginEdit for
' CancelEdit to restore, and the value captured by AcceptChanges and exposed through the Original
' properties. LoadDataFromDto fills the current values through the property setters and, by
' default, then accepts them as the baseline. GetDto and GetClone read the current values back
' out, and PkId takes the record's key from Ref_Punch_Type_CD.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class RefPunchType


    Inherits BaseBizDataObject

    ''' <summary>
    ''' Carries the DTO's identifier through a load and back out again in GetDto, so a returned DTO
    ''' can be matched to the one it came from.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Replaced by LoadDataFromDto and again by each GetDto call, so it holds whichever DTO was
    ''' handled last.
    ''' </summary>
    Private m_Dto As dtoRefPunchType

    Private m_Ref_Punch_Type_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot: written only when BeginEdit starts a new edit, and read back by CancelEdit.
    ''' </summary>
    Private m_OldRef_Punch_Type_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Item_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted baseline: written only by AcceptChanges and exposed unchanged through the Original
    ''' properties.
    ''' </summary>
    Private m_OrgRef_Punch_Type_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the owning collection can attach itself; CancelEdit uses it to remove a new record
    ''' that is abandoned.
    ''' </summary>
    Friend m_ParentList As RefPunchTypeCollection

    Public Sub New()
        LoadNew()
    End Sub ' New

    ''' <summary>
    ''' Assigns the fields directly, so no change notifications are raised and LoadNew is not
    ''' called; the Original values stay unset until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRef_Punch_Type_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nMod_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Item_ID As Nullable(Of Decimal))
        m_Ref_Punch_Type_CD = nRef_Punch_Type_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Mod_DT = nMod_DT
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Item_ID = nAccounting_Item_ID
    End Sub ' New    

    Public Property ParentList() As RefPunchTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefPunchTypeCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Copies the current values into the baseline before the base class records its own accepted
    ''' state.
    ''' </summary>
    Public Overrides Sub AcceptChanges()


        m_OrgRef_Punch_Type_CD = m_Ref_Punch_Type_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_DT = m_Mod_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Item_ID = m_Accounting_Item_ID

        MyBase.AcceptChanges()


    End Sub ' AcceptChanges()

    Public Overrides Sub BeginEdit()


        ' The guard keeps the snapshot from the first BeginEdit when calls are nested, so a later
        ' BeginEdit cannot overwrite the values CancelEdit will restore.
        If Not m_Editing Then
            m_OldRef_Punch_Type_CD = m_Ref_Punch_Type_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_DT = m_Mod_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAccounting_Item_ID = m_Accounting_Item_ID
        End If
        m_Editing = True

    End Sub ' BeginEdit

    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Ref_Punch_Type_CD = m_OldRef_Punch_Type_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Mod_DT = m_OldMod_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Accounting_Item_ID = m_OldAccounting_Item_ID
        End If

        ' Runs whether or not an edit was open, so a new record that belongs to a list is removed
        ' from it on any CancelEdit.
        If m_NewObject And Not (m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False

    End Sub ' CancelEdit


    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Ref_Punch_Type_CD() As String
        Get
            Return m_Ref_Punch_Type_CD
        End Get
        Set(ByVal value As String)
            ' Null and empty are treated as the same, and notification fires only on a real
            ' change. For example, "A" to "" assigns and notifies (second branch), Nothing to ""
            ' matches no branch and leaves Nothing, and "a" to "A" notifies because Equals is
            ' case-sensitive.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Punch_Type_CD) Then
                m_Ref_Punch_Type_CD = value

                NotifyPropertyChanged("Ref_Punch_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Punch_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Punch_Type_CD = value

                NotifyPropertyChanged("Ref_Punch_Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Punch_Type_CD) AndAlso Not value.Equals(m_Ref_Punch_Type_CD) Then
                m_Ref_Punch_Type_CD = value

                NotifyPropertyChanged("Ref_Punch_Type_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same three-branch rule as Ref_Punch_Type_CD: set from empty, cleared to empty,
    ''' or changed between two non-empty values.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value

                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value

                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value

                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            ' Returns Nothing when there is no value and otherwise the same value wrapped again,
            ' so callers see exactly what the field holds.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Nothing to Nothing matches no branch and raises no notification. Two dates that are
            ' equal also raise none, because Nullable Equals compares the underlying values.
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
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Uses the same null-aware change test as Creat_DT.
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
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Uses the same empty-equals-null rule as the other string setters.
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
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' Uses the same empty-equals-null rule as the other string setters.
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
            ' Uses the same empty-equals-null rule as the other string setters. Any non-empty text
            ' is accepted as given.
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
    Public Property Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Accounting_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Accounting_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same change test as the date setters. For example, 5 to 5.0 raises no notification
            ' because the two Decimal values compare equal.
            If value.HasValue And Not m_Accounting_Item_ID.HasValue Then
                m_Accounting_Item_ID = value

                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf m_Accounting_Item_ID.HasValue And Not value.HasValue Then
                m_Accounting_Item_ID = value

                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso Not value.Equals(m_Accounting_Item_ID) Then
                m_Accounting_Item_ID = value

                NotifyPropertyChanged("Accounting_Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Gives the value as of the last AcceptChanges, not the value as of BeginEdit.
    ''' </summary>
    Public  ReadOnly Property OriginalRef_Punch_Type_CD() As String
        Get
            Return m_OrgRef_Punch_Type_CD
        End Get
    End Property
    Public  ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public  ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public  ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public  ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public  ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public  ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public  ReadOnly Property OriginalAccounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Item_ID
        End Get
    End Property

    ''' <summary>
    ''' The key is the current code, so changing Ref_Punch_Type_CD also changes PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Punch_Type_CD
        End Get
    End Property

    ''' <summary>
    ''' Defaults Accept to True, so a plain load becomes the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefPunchType)
        LoadDataFromDto(dto, True)
    End Sub ' LoadDataFromDto

    ''' <summary>
    ''' Pass False to keep the current baseline, so that the loaded values count as pending changes.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefPunchType, ByVal Accept As Boolean)


        ' The DTO's values are bracketed by StartDataLoad and EndDataLoad around the setter calls
        ' below.
        StartDataLoad()
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        ' Goes through the setters, so the empty-equals-null rule applies. An empty string in the
        ' DTO does not replace a Nothing already held by the object.
        Ref_Punch_Type_CD = dto.Ref_Punch_Type_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Mod_DT = dto.Mod_DT
        Creat_BY = dto.Creat_BY
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Accounting_Item_ID = dto.Accounting_Item_ID


        EndDataLoad()

        ' Runs after EndDataLoad, so the baseline is taken once every column is in place.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are loaded after this record's own columns and its acceptance.
        LoadDataInChildDtos()

    End Sub ' LoadDataFromDto

    ''' <summary>
    ''' Builds a fresh DTO on every call instead of reusing the loaded one.
    ''' </summary>
    Public Function GetDto() As dtoRefPunchType
        m_Dto = New dtoRefPunchType
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' The flags are exclusive: an inserted record reports IsInserted only, even if it also has
        ' changes.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_Punch_Type_CD = Ref_Punch_Type_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Accounting_Item_ID = Accounting_Item_ID
        
        ' Child DTOs are collected after the scalar columns have been copied.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As RefPunchType
        ' The copy gets a new DtoGUID and starts from the parameterless constructor, then receives
        ' the values through the setters. It does not copy IsDeleted, the parent list or the
        ' Original values.
        Return New RefPunchType() With {.DtoGUID = Guid.NewGuid, .Ref_Punch_Type_CD = Me.Ref_Punch_Type_CD, .Name_TX = Me.Name_TX, .Creat_DT = Me.Creat_DT, .Mod_DT = Me.Mod_DT, .Creat_BY = Me.Creat_BY, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .Accounting_Item_ID = Me.Accounting_Item_ID}
    End Function

End Class 
