' Keeps one adjustment-status reference record as a bindable business object with seven values.
' Each value is held three times: current, an edit snapshot used by BeginEdit and CancelEdit, and
' an accepted baseline set by AcceptChanges and shown by the Original properties. LoadDataFromDto
' fills the object from a transfer object through the setters and normally accepts the result.
' GetDto goes the other way and builds a new transfer object on every call. Setters notify only on
' a real change, treating null and empty text alike, and the status code serves as the primary
' key.
Option Strict Off
Imports GalriVik
Imports PosCommon

Public Class RefAdjustSts
    Inherits GalriVik.BaseBizDataObject

#Region "Class fields:"

    ''' <summary>
    ''' Passed through between the incoming and outgoing transfer objects; no logic here depends on
    ''' it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The transfer object last loaded from or last produced by GetDto.
    ''' </summary>
    Private m_Dto As dtoRefAdjustSts
    ''' <summary>
    ''' Live values behind the public properties.
    ''' </summary>
    Private m_Ref_Adjust_Sts_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Values saved when an edit opens, written back if it is cancelled.
    ''' </summary>
    Private m_OldRef_Adjust_Sts_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Baseline from the last AcceptChanges; Nothing on an object made by either constructor until
    ''' it is accepted.
    ''' </summary>
    Private m_OrgRef_Adjust_Sts_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

#End Region

    ''' <summary>
    ''' Collection the record belongs to; CancelEdit removes a still-new record from it.
    ''' </summary>
    Friend m_ParentList As RefAdjustStsCollection

#Region "Class methods:"

    ''' <summary>
    ''' Goes through the base class's LoadNew, which the parameterised constructor skips.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns fields without the setters, so no notifications and no baseline; call AcceptChanges
    ''' if the Original values should match.
    ''' </summary>
    Public Sub New(ByVal nRef_Adjust_Sts_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_Adjust_Sts_CD = nRef_Adjust_Sts_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList As RefAdjustStsCollection
        Get
            Return m_ParentList
        End Get
        Set
            m_ParentList = Value
        End Set
    End Property


    ''' <summary>
    ''' The baseline is refreshed first and the base accept step second, leaving Original and
    ''' current values equal.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Adjust_Sts_CD = m_Ref_Adjust_Sts_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Guarded so nested BeginEdit calls do not overwrite the values saved by the first one.
        If m_Editing = False Then
            m_OldRef_Adjust_Sts_CD = m_Ref_Adjust_Sts_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If

        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' The saved values go straight into the fields, so listeners get no notification for the
        ' rollback.
        If m_Editing = True Then
            m_Ref_Adjust_Sts_CD = m_OldRef_Adjust_Sts_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' Independent of the edit flag: a record still marked new leaves its owning collection on
        ' cancel, if one is set.
        If m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        m_Editing = False
    End Sub


#End Region

#Region "Public Properties"

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Ref_Adjust_Sts_CD() As String
        Get
            Return m_Ref_Adjust_Sts_CD
        End Get
        Set
            ' Notifies on null or empty to text, text to null or empty, or text to different text
            ' by case-sensitive Equals; "" over Nothing, or "X" over "X", is ignored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Adjust_Sts_CD) Then
                m_Ref_Adjust_Sts_CD = Value
                NotifyPropertyChanged("Ref_Adjust_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Adjust_Sts_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Adjust_Sts_CD = Value
                NotifyPropertyChanged("Ref_Adjust_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Adjust_Sts_CD) AndAlso Not Value.Equals(m_Ref_Adjust_Sts_CD) Then
                m_Ref_Adjust_Sts_CD = Value
                NotifyPropertyChanged("Ref_Adjust_Sts_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set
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

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            ' Gives back Nothing when unset, otherwise the stored DateTime in a new nullable.
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
        End Get
        Set
            ' A date is stored when one is set, cleared or replaced by a different date;
            ' re-assigning the same date, or Nothing over Nothing, is skipped.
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
        Set
            ' Same change rule as the status code.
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

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
        End Get
        Set
            ' Same date rule as Creat_DT.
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
        Set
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
        Set
            ' Stored as given; this class places no limit on which letters it holds.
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


    Public ReadOnly Property OriginalRef_Adjust_Sts_CD() As String
        Get
            Return m_OrgRef_Adjust_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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


#End Region

    ''' <summary>
    ''' The status code is the record key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Adjust_Sts_CD
        End Get
    End Property

    ''' <summary>
    ''' Convenience overload that always accepts after loading.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefAdjustSts)
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(ByVal dto As dtoRefAdjustSts, ByVal Accept As Boolean)
        ' Assigning through the setters inside the StartDataLoad/EndDataLoad bracket means an
        ' empty dto value does not replace a Nothing field.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Adjust_Sts_CD = dto.Ref_Adjust_Sts_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        EndDataLoad()
        ' Skipping the accept step keeps the old baseline, so the loaded values differ from the
        ' Original properties wherever they changed.
        If Accept Then AcceptChanges()
        ' Child transfer objects are loaded only after the optional accept.
        LoadDataInChildDtos()

    End Sub
    Public Function GetDto() As dtoRefAdjustSts
        ' A new dto each time, held in m_Dto while GetChildDtos runs.
        m_Dto = New dtoRefAdjustSts
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one state flag is set: inserted wins over changed, and neither is set for an
        ' unchanged existing record.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Adjust_Sts_CD = Me.Ref_Adjust_Sts_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN

        Me.GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Seven values are copied through the setters onto a freshly constructed object; the key GUID,
    ''' delete flag, owning list and baseline stay behind.
    ''' </summary>
    Public Function GetClone() As RefAdjustSts
        Dim clone As New RefAdjustSts

        clone.Ref_Adjust_Sts_CD = Me.Ref_Adjust_Sts_CD

        clone.Name_TX = Me.Name_TX

        clone.Creat_DT = Me.Creat_DT

        clone.Creat_BY = Me.Creat_BY

        clone.Mod_DT = Me.Mod_DT

        clone.Mod_BY = Me.Mod_BY

        clone.Activ_YN = Me.Activ_YN

        Return clone
    End Function

End Class
