' Holds one unit record, including two code columns, as an editable business object that keeps
' three copies of every column. The first copy holds the live values used by the properties. The
' second is a snapshot made when an edit session opens and written back if it is cancelled. The
' third is a baseline made by AcceptChanges and read through the Original properties. Data flows
' in through LoadDataFromDto, which feeds each DTO column to its setter inside StartDataLoad and
' EndDataLoad and normally accepts afterwards, and out through GetDto, which fills a new DTO and
' marks it as inserted or changed.
Imports PosCommon

Public Class HQRefUnit
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' GUID carried to and from the DTO; GetDto passes it through as is and GetClone assigns a new
    ''' one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds whichever DTO was last loaded by LoadDataFromDto or created by GetDto.
    ''' </summary>
    Private m_Dto As dtoHQRefUnit

    ''' <summary>
    ''' Current values behind the public properties.
    ''' </summary>
    Private m_Unit_ID As Nullable(Of Decimal)
    Private m_Unit_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Invatron_Code_TX As String
    Private m_EDI_Code_TX As String

    ''' <summary>
    ''' Edit-session snapshot: filled when BeginEdit opens a session and copied back by CancelEdit.
    ''' </summary>
    Private m_OldUnit_ID As Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldInvatron_Code_TX As String
    Private m_OldEDI_Code_TX As String

    ''' <summary>
    ''' Accepted baseline read through the Original properties; Nothing for every column until
    ''' AcceptChanges has run once.
    ''' </summary>
    Private m_OrgUnit_ID As Nullable(Of Decimal)
    Private m_OrgUnit_Name_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgInvatron_Code_TX As String
    Private m_OrgEDI_Code_TX As String

    ''' <summary>
    ''' Owning collection, if any; a new item removes itself from it in CancelEdit.
    ''' </summary>
    Friend m_ParentList As HQRefUnitCollection

    ''' <summary>
    ''' Goes through LoadNew; GetClone creates its copies with this constructor.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()

    End Sub

    ''' <summary>
    ''' Sets the fields without going through the properties, so nothing is notified, LoadNew is
    ''' skipped, and the baseline stays empty until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nUnit_ID As Nullable(Of Decimal), ByVal nUnit_Name_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nInvatron_Code_TX As String, ByVal nEDI_Code_TX As String)
        Me.m_Unit_ID = nUnit_ID
        Me.m_Unit_Name_TX = nUnit_Name_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Invatron_Code_TX = nInvatron_Code_TX
        Me.m_EDI_Code_TX = nEDI_Code_TX

    End Sub

    Public Property ParentList() As HQRefUnitCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As HQRefUnitCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every live value into the baseline before handing over to the base class, so right
    ''' after this call each Original property matches its live property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgUnit_ID = Me.m_Unit_ID
        Me.m_OrgUnit_Name_TX = Me.m_Unit_Name_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgInvatron_Code_TX = Me.m_Invatron_Code_TX
        Me.m_OrgEDI_Code_TX = Me.m_EDI_Code_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A repeated BeginEdit inside an open session leaves the snapshot alone. For example, with
    ''' Unit_Name_TX at Box, BeginEdit, a change to Case, another BeginEdit, then CancelEdit ends
    ''' with Box.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldUnit_ID = Me.m_Unit_ID
            Me.m_OldUnit_Name_TX = Me.m_Unit_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldInvatron_Code_TX = Me.m_Invatron_Code_TX
            Me.m_OldEDI_Code_TX = Me.m_EDI_Code_TX
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' The rollback assigns fields, not properties, so listeners get no change notification for the
    ''' restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Unit_ID = Me.m_OldUnit_ID
            Me.m_Unit_Name_TX = Me.m_OldUnit_Name_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Invatron_Code_TX = Me.m_OldInvatron_Code_TX
            Me.m_EDI_Code_TX = Me.m_OldEDI_Code_TX
        End If
        ' Not tied to m_Editing: a new item held by a collection is removed on cancel whether or
        ' not an edit session was open.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing when the field is empty, otherwise its value, which is the same as returning
    ''' the field itself.
    ''' </summary>
    Public Property Unit_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Unit_ID.HasValue Then
                Unit_ID = Nothing
            Else
                Unit_ID = Me.m_Unit_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' A notification fires only for empty to value, value to empty, or a different value;
            ' two empty values or numerically equal values leave the field and listeners
            ' untouched. For instance, 5.0 over a stored 5 is equal as Decimal and keeps 5.
            If Value.HasValue And Not Me.m_Unit_ID.HasValue Then
                Me.m_Unit_ID = Value
                Me.NotifyPropertyChanged("Unit_ID")
            ElseIf Me.m_Unit_ID.HasValue And Not Value.HasValue Then
                Me.m_Unit_ID = Value
                Me.NotifyPropertyChanged("Unit_ID")
            ElseIf Value.HasValue AndAlso Me.m_Unit_ID.HasValue AndAlso Not Value.Equals(Me.m_Unit_ID) Then
                Me.m_Unit_ID = Value
                Me.NotifyPropertyChanged("Unit_ID")
            End If
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string are the same empty state here, so swapping one for the
            ' other changes nothing. Non-empty text compares ordinally with case, so kg over KG is
            ' stored and notified.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Unit_Name_TX) Then
                Me.m_Unit_Name_TX = Value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Unit_Name_TX = Value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Unit_Name_TX) AndAlso Not Value.Equals(Me.m_Unit_Name_TX) Then
                Me.m_Unit_Name_TX = Value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not Me.m_Creat_DT.HasValue Then
                Creat_DT = Nothing
            Else
                Creat_DT = Me.m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' DateTime equality looks at ticks only, so a new value that matches in ticks but
            ' differs in Kind is dropped and the stored Kind is kept.
            If Value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not Value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not Me.m_Mod_DT.HasValue Then
                Mod_DT = Nothing
            Else
                Mod_DT = Me.m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not Value.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Invatron_Code_TX() As String
        Get
            Return Me.m_Invatron_Code_TX
        End Get
        Set(ByVal Value As String)
            ' Follows the same empty and case rules as the other text setters; an empty DTO value
            ' clears a populated code and notifies, but it never replaces Nothing with an empty
            ' string.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Invatron_Code_TX) Then
                Me.m_Invatron_Code_TX = Value
                Me.NotifyPropertyChanged("Invatron_Code_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Invatron_Code_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Invatron_Code_TX = Value
                Me.NotifyPropertyChanged("Invatron_Code_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Invatron_Code_TX) AndAlso Not Value.Equals(Me.m_Invatron_Code_TX) Then
                Me.m_Invatron_Code_TX = Value
                Me.NotifyPropertyChanged("Invatron_Code_TX")
            End If
        End Set
    End Property

    Public Property EDI_Code_TX() As String
        Get
            Return Me.m_EDI_Code_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_EDI_Code_TX) Then
                Me.m_EDI_Code_TX = Value
                Me.NotifyPropertyChanged("EDI_Code_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_EDI_Code_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_EDI_Code_TX = Value
                Me.NotifyPropertyChanged("EDI_Code_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_EDI_Code_TX) AndAlso Not Value.Equals(Me.m_EDI_Code_TX) Then
                Me.m_EDI_Code_TX = Value
                Me.NotifyPropertyChanged("EDI_Code_TX")
            End If
        End Set
    End Property

#Region " Original values "

    Public ReadOnly Property OriginalUnit_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgUnit_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return Me.m_OrgUnit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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

    Public ReadOnly Property OriginalInvatron_Code_TX() As String
        Get
            Return Me.m_OrgInvatron_Code_TX
        End Get
    End Property

    Public ReadOnly Property OriginalEDI_Code_TX() As String
        Get
            Return Me.m_OrgEDI_Code_TX
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Boxes the nullable key, so an item without a Unit_ID reports Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            PkId = Me.Unit_ID
        End Get
    End Property

    ''' <summary>
    ''' Load followed by AcceptChanges, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQRefUnit)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept False the earlier baseline survives, and the freshly loaded values read as
    ''' changes against the Original properties.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQRefUnit, ByVal Accept As Boolean)
        Me.StartDataLoad()
        Me.m_Dto = dto

        ' Each column is set through its property, so equal values are not reassigned and the
        ' setters' empty and equality rules decide what is stored and notified.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Unit_ID = dto.Unit_ID
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Invatron_Code_TX = dto.Invatron_Code_TX
        Me.EDI_Code_TX = dto.EDI_Code_TX

        Me.EndDataLoad()
        ' Acceptance comes after EndDataLoad and before LoadDataInChildDtos runs.
        If Accept Then Me.AcceptChanges()
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoHQRefUnit

        ' A new DTO per call means a DTO handed out earlier does not change when this object is
        ' edited later.
        Me.m_Dto = New dtoHQRefUnit

        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object reports only IsInserted even if it was edited afterwards; HasChanges
        ' is set only for objects that are not inserted.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If

        Me.m_Dto.Unit_ID = Me.Unit_ID
        Me.m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Invatron_Code_TX = Me.Invatron_Code_TX
        Me.m_Dto.EDI_Code_TX = Me.EDI_Code_TX

        ' At this point m_Dto already holds the new, filled DTO that is returned below.
        Me.GetChildDtos()

        Return Me.m_Dto
    End Function

    Public Function GetClone() As HQRefUnit

        ' Created with the parameterless constructor, so the copy carries no ParentList, no
        ' baseline, no IsDeleted flag and no child data from the source.
        Dim lObj As New HQRefUnit
        ' A new GUID so the copy's DTO cannot be matched to the source's DTO.
        lObj.DtoGUID = Guid.NewGuid()

        ' Values go through the setters, so the copy sees the usual change rules and
        ' notifications.
        lObj.Unit_ID = Me.Unit_ID
        lObj.Unit_Name_TX = Me.Unit_Name_TX
        lObj.Creat_DT = Me.Creat_DT
        lObj.Creat_BY = Me.Creat_BY
        lObj.Mod_DT = Me.Mod_DT
        lObj.Mod_BY = Me.Mod_BY
        lObj.Activ_YN = Me.Activ_YN
        lObj.Invatron_Code_TX = Me.Invatron_Code_TX
        lObj.EDI_Code_TX = Me.EDI_Code_TX

        Return lObj
    End Function

End Class
