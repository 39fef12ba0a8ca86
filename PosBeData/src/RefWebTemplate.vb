' Wraps one web template record as an editable business object with nine data fields, each held
' three times: live, snapshotted at the start of an edit, and as last accepted. A
' dtoRefWebTemplate is loaded through the property setters between the base StartDataLoad and
' EndDataLoad calls, accepted by default, and then handed to the child-dto loading step. GetDto
' builds the outgoing dto with the inserted or changed flag taken from the base state before the
' child dtos are gathered. BeginEdit and CancelEdit form a one-level undo over the live fields,
' and a cancelled new object removes itself from its RefWebTemplateCollection.
Imports GalriVik
Imports PosCommon
Imports System

Public Class RefWebTemplate
    Inherits BaseBizDataObject

#Region "Declarations"

    ''' <summary>
    ''' Key that follows this object into and out of its dto; GetClone assigns a new one rather than
    ''' sharing it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto loaded or produced: LoadDataFromDto stores the caller's instance, and each GetDto
    ''' call overwrites it with a new one.
    ''' </summary>
    Private m_Dto As dtoRefWebTemplate

    ''' <summary>
    ''' Live values read and written by the public properties; the constructor with parameters and
    ''' CancelEdit set them directly.
    ''' </summary>
    Private m_Ref_Web_Template_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Default_YN As String
    Private m_Ref_Web_Template_Suffix_TX As String

    ''' <summary>
    ''' Snapshot filled only when BeginEdit opens an edit, and consumed only by CancelEdit.
    ''' </summary>
    Private m_OldRef_Web_Template_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDefault_YN As String
    Private m_OldRef_Web_Template_Suffix_TX As String

    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties; nothing else in
    ''' this class writes them.
    ''' </summary>
    Private m_OrgRef_Web_Template_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDefault_YN As String
    Private m_OrgRef_Web_Template_Suffix_TX As String

    ''' <summary>
    ''' Owning collection, used by CancelEdit to remove an object that is still new; Friend access
    ''' lets code in the same assembly set it without the property.
    ''' </summary>
    Friend m_ParentList As RefWebTemplateCollection

#End Region

#Region " New and initialize "

    ''' <summary>
    ''' Runs the base LoadNew; the nine-argument constructor does not.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly, bypassing the setters, so no notification fires and no accept
    ''' happens; call AcceptChanges if the Original values should match these arguments.
    ''' </summary>
    Public Sub New(nRef_Web_Template_ID As Nullable(Of Decimal), nName_TX As String, nCreat_DT As Nullable(Of Date), nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String, nDefault_YN As String, nRef_Web_Template_Suffix_TX As String)
        Me.m_Ref_Web_Template_ID = nRef_Web_Template_ID
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Default_YN = nDefault_YN
        Me.m_Ref_Web_Template_Suffix_TX = nRef_Web_Template_Suffix_TX
    End Sub

    Public Property ParentList() As RefWebTemplateCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As RefWebTemplateCollection)
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies all nine live values into the Original set and then lets the base class finish its
    ''' own accept, so the Original properties always follow the latest call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgRef_Web_Template_ID = Me.m_Ref_Web_Template_ID
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgDefault_YN = Me.m_Default_YN
        Me.m_OrgRef_Web_Template_Suffix_TX = Me.m_Ref_Web_Template_Suffix_TX
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' A repeated BeginEdit during an open edit does not refresh the snapshot; CancelEdit
        ' therefore undoes everything since the first BeginEdit, not since the most recent one.
        If Not Me.m_Editing Then
            Me.m_OldRef_Web_Template_ID = Me.m_Ref_Web_Template_ID
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldDefault_YN = Me.m_Default_YN
            Me.m_OldRef_Web_Template_Suffix_TX = Me.m_Ref_Web_Template_Suffix_TX
        End If
        ' Set on every call, so the edit stays open until CancelEdit clears it.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' The restore writes the fields directly, so bound listeners get no notification for the
    ''' values put back.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Ref_Web_Template_ID = Me.m_OldRef_Web_Template_ID
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Default_YN = Me.m_OldDefault_YN
            Me.m_Ref_Web_Template_Suffix_TX = Me.m_OldRef_Web_Template_Suffix_TX
        End If
        ' Runs outside the editing check: a new object is removed from its parent list by any
        ' CancelEdit call, even one with no matching BeginEdit.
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
    ''' Stored without comparison or notification.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property Ref_Web_Template_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Ref_Web_Template_ID.HasValue Then
                Return Nothing
            End If
            Return Me.m_Ref_Web_Template_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' A change is recognised in three cases: no value to a value, a value to no value, or
            ' one value to a different one. Anything else is ignored. Example: with 12 stored,
            ' setting 12 does nothing, setting Nothing clears it and notifies, and setting 13
            ' after that takes the first branch.
            If Value.HasValue = True AndAlso Not Me.m_Ref_Web_Template_ID.HasValue Then
                Me.m_Ref_Web_Template_ID = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf Me.m_Ref_Web_Template_ID.HasValue AndAlso Not Value.HasValue Then
                Me.m_Ref_Web_Template_ID = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_ID")
            ElseIf Value.HasValue AndAlso Me.m_Ref_Web_Template_ID.HasValue AndAlso Not Value.Equals(Me.m_Ref_Web_Template_ID.Value) Then
                Me.m_Ref_Web_Template_ID = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" are both treated as empty, so moving between them neither stores nor
            ' notifies; with "" stored, assigning Nothing leaves "". Non-empty values compare
            ' ordinally with case, so "Main" and "main" differ.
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
    ''' Follows the shared string rule: any non-empty value differing from the stored one is written
    ''' and announced, and no other value is checked here.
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
    ''' Uses the same empty and equality rules as the other strings; the setter takes any text, with
    ''' nothing tying it to the other records in a collection.
    ''' </summary>
    Public Property Default_YN() As String
        Get
            Return Me.m_Default_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.m_Default_YN) Then
                Me.m_Default_YN = Value
                MyBase.NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Default_YN) AndAlso String.IsNullOrEmpty(Value) Then
                Me.m_Default_YN = Value
                MyBase.NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Default_YN) AndAlso Not Value.Equals(Me.m_Default_YN) Then
                Me.m_Default_YN = Value
                MyBase.NotifyPropertyChanged("Default_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored verbatim without trimming or other formatting, under the same change rule as the
    ''' other string setters.
    ''' </summary>
    Public Property Ref_Web_Template_Suffix_TX() As String
        Get
            Return Me.m_Ref_Web_Template_Suffix_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(Me.m_Ref_Web_Template_Suffix_TX) Then
                Me.m_Ref_Web_Template_Suffix_TX = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_Suffix_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Web_Template_Suffix_TX) AndAlso String.IsNullOrEmpty(Value) Then
                Me.m_Ref_Web_Template_Suffix_TX = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_Suffix_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Web_Template_Suffix_TX) AndAlso Not Value.Equals(Me.m_Ref_Web_Template_Suffix_TX) Then
                Me.m_Ref_Web_Template_Suffix_TX = Value
                MyBase.NotifyPropertyChanged("Ref_Web_Template_Suffix_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Value at the last AcceptChanges; it differs from Ref_Web_Template_ID only after a later
    ''' change that has not been accepted.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Web_Template_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgRef_Web_Template_ID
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

    ''' <summary>
    ''' Accepted flag, captured alongside the other fields in AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalDefault_YN() As String
        Get
            Return Me.m_OrgDefault_YN
        End Get
    End Property

    ''' <summary>
    ''' Accepted suffix text; like every Original property it has no setter, so only AcceptChanges
    ''' moves it.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Web_Template_Suffix_TX() As String
        Get
            Return Me.m_OrgRef_Web_Template_Suffix_TX
        End Get
    End Property

#End Region

#Region "Custom Properies"

    ''' <summary>
    ''' The nullable key is boxed, so a template without an ID yet returns Nothing here.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Ref_Web_Template_ID
        End Get
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Shortcut that always accepts, making the loaded dto the new baseline for the Original
    ''' properties.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefWebTemplate)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, since its members are read right away. Every field passes through
    ''' its setter, so an empty string in the dto leaves a Nothing field as Nothing. When Accept is
    ''' False, the Original values stay as they were and only the live values change.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefWebTemplate, Accept As Boolean)
        MyBase.StartDataLoad()

        ' Holds the caller's own dto instance rather than a copy.
        Me.m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        Me.Ref_Web_Template_ID = dto.Ref_Web_Template_ID
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        ' The two template-only fields are loaded inside the same load bracket as the rest, before
        ' EndDataLoad.
        Me.Default_YN = dto.Default_YN
        Me.Ref_Web_Template_Suffix_TX = dto.Ref_Web_Template_Suffix_TX
        MyBase.EndDataLoad()

        ' The accept waits until EndDataLoad has run so it captures the complete set of loaded
        ' values; the child-dto loading below happens in either case.
        If Accept Then Me.AcceptChanges()

        LoadDataInChildDtos()

    End Sub

#End Region


#Region "Dto"

    ''' <summary>
    ''' Creates a new dto on each call and stores it in m_Dto, so callers holding an earlier dto do
    ''' not see later edits.
    ''' </summary>
    Public Function GetDto() As dtoRefWebTemplate

        Me.m_Dto = New dtoRefWebTemplate

        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted

        ' Only one of the two flags is ever set: IsInserted wins over HasChanges, and an object
        ' that is neither inserted nor changed leaves both at the dto's default.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If

        Me.m_Dto.Ref_Web_Template_ID = Me.Ref_Web_Template_ID
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        ' All nine values are copied before GetChildDtos runs, so m_Dto is fully filled by then.
        Me.m_Dto.Default_YN = Me.Default_YN
        Me.m_Dto.Ref_Web_Template_Suffix_TX = Me.Ref_Web_Template_Suffix_TX

        'always keep below code
        GetChildDtos()

        Return Me.m_Dto
    End Function

#End Region

#Region " Clone "

    ''' <summary>
    ''' Builds a detached copy through the default constructor and the public setters, so change
    ''' notifications fire on the new object as its fields are filled.
    ''' </summary>
    Public Function GetClone() As RefWebTemplate
        Dim clone As New RefWebTemplate
        ' A fresh GUID keeps the clone's dto distinguishable from the source's, although the ID
        ' copied next gives both the same key.
        clone.DtoGUID = Guid.NewGuid
        clone.Ref_Web_Template_ID = Me.Ref_Web_Template_ID
        clone.Name_TX = Me.Name_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN
        clone.Default_YN = Me.Default_YN
        ' Only data values are copied; IsDeleted, ParentList, the Original values and any open
        ' edit snapshot are not carried over by this method.
        clone.Ref_Web_Template_Suffix_TX = Me.Ref_Web_Template_Suffix_TX

        'always keep below code
        Return clone
    End Function

#End Region

End Class
