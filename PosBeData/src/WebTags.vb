' Holds one web-tag record as eight nullable fields and keeps three copies of them: the current
' values, a snapshot taken by BeginEdit, and a baseline set by AcceptChanges. LoadDataFromDto
' fills the current values through the property setters between StartDataLoad and EndDataLoad, can
' then accept them as the baseline, and finally loads child DTOs. GetDto goes the other way,
' building a new DTO that also carries the insert and change flags. CancelEdit restores the
' BeginEdit snapshot, and it also removes a new object from its ParentList.
Imports GalriVik

Imports PosCommon

Public Class WebTags
    Inherits BaseBizDataObject

#Region "Constructors"
    ''' <summary>
    ''' Nothing is assigned to the eight fields here, so they stay Nothing; any further setup comes
    ''' from the inherited LoadNew.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the backing fields directly rather than through the setters, so no change
    ''' notifications are raised. The Org baseline and Old snapshot fields stay Nothing, and
    ''' Original* returns Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(nWeb_Tags_ID As Decimal?, nRef_Web_Tags_ID As Decimal?, nItem_ID As Decimal?, nCreat_DT As Date?, nCreat_BY As String, nMod_DT As Date?, nMod_BY As String, nActiv_YN As String)
        m_Web_Tags_ID = nWeb_Tags_ID
        m_Ref_Web_Tags_ID = nRef_Web_Tags_ID
        m_Item_ID = nItem_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub
#End Region

#Region "Members"
    ''' <summary>
    ''' Friend so other code in the assembly can set it without the property; CancelEdit reads it to
    ''' drop an unsaved new item from its list.
    ''' </summary>
    Friend m_ParentList As WebTagsCollection     'as used for data access
    Public Property ParentList As WebTagsCollection 'as setup by caller
        Get
            Return m_ParentList
        End Get
        Set
            m_ParentList = Value
        End Set
    End Property
#End Region

#Region "Methods"

    ''' <summary>
    ''' Copies the current values into the Org baseline read by the Original* properties, before the
    ''' base class does its own acceptance step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgWeb_Tags_ID = m_Web_Tags_ID
        m_OrgRef_Web_Tags_ID = m_Ref_Web_Tags_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot; a repeated BeginEdit keeps the earlier
    ''' one, so CancelEdit returns to the state at the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldWeb_Tags_ID = m_Web_Tags_ID
            m_OldRef_Web_Tags_ID = m_Ref_Web_Tags_ID
            m_OldItem_ID = m_Item_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot straight into the fields, bypassing the setters, so no change
    ''' notifications are raised for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Web_Tags_ID = m_OldWeb_Tags_ID
            m_Ref_Web_Tags_ID = m_OldRef_Web_Tags_ID
            m_Item_ID = m_OldItem_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' Runs whether or not an edit was open, so cancelling on a new object that belongs to a
        ' list always removes it from that list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared last so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub


#End Region

#Region "Field Nullable Properties"
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The setter covers three changes: Nothing to a value, a value to Nothing, and one value to a
    ''' different one. Setting 5 over 5, or Nothing over Nothing, stores nothing and raises no
    ''' notification; setting Nothing over 5 raises one.
    ''' </summary>
    Public Property Web_Tags_ID As Decimal?
        Get
            If Not m_Web_Tags_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Web_Tags_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Web_Tags_ID.HasValue Then
                m_Web_Tags_ID = value
                NotifyPropertyChanged("Web_Tags_ID")
            ElseIf m_Web_Tags_ID.HasValue And Not value.HasValue Then
                m_Web_Tags_ID = value
                NotifyPropertyChanged("Web_Tags_ID")
            ElseIf value.HasValue AndAlso m_Web_Tags_ID.HasValue AndAlso Not value.Equals(m_Web_Tags_ID) Then
                m_Web_Tags_ID = value
                NotifyPropertyChanged("Web_Tags_ID")
            End If
        End Set
    End Property
    Public Property Ref_Web_Tags_ID As Decimal?
        Get
            If Not m_Ref_Web_Tags_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Ref_Web_Tags_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Ref_Web_Tags_ID.HasValue Then
                m_Ref_Web_Tags_ID = value
                NotifyPropertyChanged("Ref_Web_Tags_ID")
            ElseIf m_Ref_Web_Tags_ID.HasValue And Not value.HasValue Then
                m_Ref_Web_Tags_ID = value
                NotifyPropertyChanged("Ref_Web_Tags_ID")
            ElseIf value.HasValue AndAlso m_Ref_Web_Tags_ID.HasValue AndAlso Not value.Equals(m_Ref_Web_Tags_ID) Then
                m_Ref_Web_Tags_ID = value
                NotifyPropertyChanged("Ref_Web_Tags_ID")
            End If
        End Set
    End Property
    Public Property Item_ID As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Item_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Public Property Creat_DT As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Creat_DT.Value)
            End If
        End Get
        Set(value As Date?)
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
    ''' <summary>
    ''' Nothing and an empty string count as the same here. With the field Nothing, setting ""
    ''' matches no branch, so the field stays Nothing and nothing is raised. Non-empty values are
    ''' compared by String.Equals, so "a" over "A" is a change.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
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
    Public Property Mod_DT As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Mod_DT.Value)
            End If
        End Get
        Set(value As Date?)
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
    ''' <summary>
    ''' Same empty-equals-Nothing rule as Creat_BY.
    ''' </summary>
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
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
    ''' <summary>
    ''' Same rule again: a value of "" over Nothing, or Nothing over "", leaves the stored value
    ''' unchanged.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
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

    ''' <summary>
    ''' Returns the baseline from the last AcceptChanges. It does not follow later edits and is
    ''' Nothing before the first acceptance.
    ''' </summary>
    Public ReadOnly Property OriginalWeb_Tags_ID As Decimal?
        Get
            Return m_OrgWeb_Tags_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Web_Tags_ID As Decimal?
        Get
            Return m_OrgRef_Web_Tags_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    ''' <summary>
    ''' Returns the current Web_Tags_ID boxed, so the key reads as Nothing while that ID is unset.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Web_Tags_ID
        End Get
    End Property

#End Region

#Region "Dto Processing"
#Region "Members"
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Set both when a DTO is loaded and when one is built; each GetDto call replaces it with a new
    ''' instance.
    ''' </summary>
    Private m_Dto As dtoWebTags
    Private m_Web_Tags_ID As Decimal?
    Private m_Ref_Web_Tags_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Edit snapshot filled by BeginEdit and read back by CancelEdit.
    ''' </summary>
    Private m_OldWeb_Tags_ID As Decimal?
    Private m_OldRef_Web_Tags_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Baseline filled only by AcceptChanges and exposed through the Original* properties.
    ''' </summary>
    Private m_OrgWeb_Tags_ID As Decimal?
    Private m_OrgRef_Web_Tags_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String


#End Region

#Region "Methods"
    ''' <summary>
    ''' Loads and accepts in one step, so after the load the Original* values equal the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoWebTags)
        Me.LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, because its members are read right after StartDataLoad has run.
    ''' Values pass through the setters, so a notification is raised only for fields whose value
    ''' actually differs.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoWebTags, Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Web_Tags_ID = dto.Web_Tags_ID
        Ref_Web_Tags_ID = dto.Ref_Web_Tags_ID
        Item_ID = dto.Item_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        Me.EndDataLoad()
        ' With Accept False the Org baseline keeps its earlier values, so Original* and any
        ' comparison against them still show the pre-load state.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Children are loaded last, after this object's own fields are set and, when requested,
        ' accepted.
        Me.LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call instead of reusing the loaded one.
    ''' </summary>
    Public Function GetDto() As dtoWebTags
        m_Dto = New dtoWebTags
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted object is flagged only as inserted, and HasChanges stays at its default;
        ' only an object that is not inserted but has changes gets HasChanges set.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Web_Tags_ID = Web_Tags_ID
        m_Dto.Ref_Web_Tags_ID = Ref_Web_Tags_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Runs after m_Dto has been replaced and filled, so it works on the DTO this call returns.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' The copy gets a new GUID and the eight field values, assigned through the setters after the
    ''' parameterless constructor runs. ParentList, IsDeleted, the edit snapshot and the Org
    ''' baseline are not copied, so the copy's Original* values are Nothing until it is accepted.
    ''' </summary>
    Public Function GetClone() As WebTags
        Dim clonedItem As WebTags =
          New WebTags With {.DtoGUID = Guid.NewGuid,
                            .Web_Tags_ID = Web_Tags_ID, .Ref_Web_Tags_ID = Ref_Web_Tags_ID, .Item_ID = Item_ID, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN}

        Return clonedItem
    End Function


#End Region
#End Region

End Class
