' Holds one tag record as an editable business object and keeps three copies of every field: the
' live values, a snapshot taken when an edit begins, and the values last accepted. Data comes in
' through LoadDataFromDto, which passes a dtoRefWebTags through the property setters inside a
' base-class load bracket and by default accepts the result. GetDto goes the other way, building a
' fresh dto flagged as inserted or changed. Setters store and notify only when the value really
' differs, and CancelEdit rolls the live values back to the snapshot and drops a new object from
' its owning collection.
Imports GalriVik
Imports PosCommon
Imports System

Public Class RefWebTags
    Inherits BaseBizDataObject

#Region "Declarations"

    ''' <summary>
    ''' Identifies the dto this object was loaded from or will be sent as; LoadDataFromDto and
    ''' GetDto copy it across, and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto seen: LoadDataFromDto keeps the caller's instance here, and every GetDto call
    ''' replaces it with a newly built one.
    ''' </summary>
    Private m_Dto As dtoRefWebTags

    ''' <summary>
    ''' Live values, written by the property setters, by the field-wise constructor and by
    ''' CancelEdit.
    ''' </summary>
    Private m_Ref_Web_Tags_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit; only CancelEdit reads it back.
    ''' </summary>
    Private m_OldRef_Web_Tags_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Accepted values, refreshed by AcceptChanges and exposed read-only through the Original
    ''' properties.
    ''' </summary>
    Private m_OrgRef_Web_Tags_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Collection that owns this object; CancelEdit removes a new object from it, and being Friend
    ''' it can be set directly by code in the same assembly.
    ''' </summary>
    Friend m_ParentList As RefWebTagsCollection

#End Region

#Region " New and initialize "

    ''' <summary>
    ''' Goes through the base LoadNew, which the field-wise constructor below does not call.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes straight into the fields, so no change notification is raised, and AcceptChanges is
    ''' not called here, so the Original values do not take these values until it is.
    ''' </summary>
    Public Sub New(nRef_Web_Tags_ID As Nullable(Of Decimal), nName_TX As String, nCreat_DT As Nullable(Of Date), nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String)
        Me.m_Ref_Web_Tags_ID = nRef_Web_Tags_ID
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList() As RefWebTagsCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As RefWebTagsCollection)
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the live values into the Original set before the base accept runs, so each Original
    ''' property reports what was current at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgRef_Web_Tags_ID = Me.m_Ref_Web_Tags_ID
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes a snapshot; a second call while already
        ' editing keeps the earlier one, so CancelEdit still returns to the state before the first
        ' call.
        If Not Me.m_Editing Then
            Me.m_OldRef_Web_Tags_ID = Me.m_Ref_Web_Tags_ID
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields directly rather than through the setters, so no property-change
    ''' notification is raised for the rolled-back values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Ref_Web_Tags_ID = Me.m_OldRef_Web_Tags_ID
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
        End If
        ' Checked even when no edit is open, so cancelling a new object detaches it from its
        ' parent list whether or not BeginEdit was called; with no parent list nothing is removed.
        If Me.m_NewObject Then
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        Me.m_Editing = False
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Plain field access with no notification, unlike the data properties below.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property Ref_Web_Tags_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Ref_Web_Tags_ID.HasValue Then
                Return Nothing
            End If
            Return Me.m_Ref_Web_Tags_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches cover empty to value, value to empty and value to a different
            ' value. Setting the same value, or Nothing over Nothing, matches none of them and
            ' raises nothing. Example: with 5 stored, setting 5 does nothing, and setting 7 stores
            ' it and notifies once.
            If Value.HasValue = True AndAlso Not Me.m_Ref_Web_Tags_ID.HasValue Then
                Me.m_Ref_Web_Tags_ID = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Tags_ID")
            ElseIf Me.m_Ref_Web_Tags_ID.HasValue AndAlso Not Value.HasValue Then
                Me.m_Ref_Web_Tags_ID = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Tags_ID")
            ElseIf Value.HasValue AndAlso Me.m_Ref_Web_Tags_ID.HasValue AndAlso Not Value.Equals(Me.m_Ref_Web_Tags_ID.Value) Then
                Me.m_Ref_Web_Tags_ID = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Tags_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty value here: with Nothing stored, setting ""
            ' matches no branch and the field stays Nothing. The comparison is ordinal and
            ' case-sensitive, so "web" to "Web" counts as a change.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso String.IsNullOrEmpty(Value) Then
                Me.m_Name_TX = Value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not Value.Equals(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                MyBase.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not Me.m_Creat_DT.HasValue Then
                Return Nothing
            End If
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue = True AndAlso Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue AndAlso Not Value.HasValue Then
                Me.m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not Value.Equals(Me.m_Creat_DT.Value) Then
                Me.m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not Me.m_Mod_DT.HasValue Then
                Return Nothing
            End If
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue = True AndAlso Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue AndAlso Not Value.HasValue Then
                Me.m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT.Value) Then
                Me.m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty rule as Name_TX: a stored "Y" replaced by "" or Nothing notifies once
    ''' and keeps whichever of the two was passed.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reports the value captured by the last AcceptChanges, not the live one.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Web_Tags_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgRef_Web_Tags_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

#End Region

#Region "Custom Properies"

    ''' <summary>
    ''' Boxes the nullable key, so a record with no ID yet yields Nothing rather than a boxed empty
    ''' value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Ref_Web_Tags_ID
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefWebTags)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Values go through the setters between StartDataLoad and
    ''' EndDataLoad, so the same-value and empty-string rules above decide what is stored. With
    ''' Accept set to False, the Original values keep their earlier contents and only the live
    ''' values change.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefWebTags, Accept As Boolean)
        MyBase.StartDataLoad()

        ' Keeps a reference to the caller's dto, not a copy.
        Me.m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        Me.Ref_Web_Tags_ID = dto.Ref_Web_Tags_ID
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        MyBase.EndDataLoad()

        ' Runs after EndDataLoad so the accept sees the fully loaded values; LoadDataInChildDtos
        ' then runs whether or not Accept is set.
        If Accept Then Me.AcceptChanges()

        LoadDataInChildDtos()

    End Sub

#End Region


#Region "Dto"

    ''' <summary>
    ''' Builds a new dto on every call, so a dto returned earlier is not updated by later edits to
    ''' this object.
    ''' </summary>
    Public Function GetDto() As dtoRefWebTags

        Me.m_Dto = New dtoRefWebTags

        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence: an inserted object gets only the IsInserted flag even if it
        ' has been edited since, and an unchanged, non-inserted one sets neither flag.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If

        Me.m_Dto.Ref_Web_Tags_ID = Me.Ref_Web_Tags_ID
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN

        'always keep below code
        GetChildDtos()

        Return Me.m_Dto
    End Function

#End Region

#Region " Clone "

    ''' <summary>
    ''' Copies the data values, ID included, through the setters onto an object from the default
    ''' constructor, so the clone carries the same key but a fresh DtoGUID. This method does not
    ''' copy IsDeleted, ParentList, the Original values or any edit snapshot.
    ''' </summary>
    Public Function GetClone() As RefWebTags
        Dim clone As New RefWebTags
        clone.DtoGUID = Guid.NewGuid
        clone.Ref_Web_Tags_ID = Me.Ref_Web_Tags_ID
        clone.Name_TX = Me.Name_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN

        'always keep below code
        Return clone
    End Function

#End Region

End Class
