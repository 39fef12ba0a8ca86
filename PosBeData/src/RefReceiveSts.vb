' Holds one RefReceiveSts record as an editable business object that keeps three copies of every
' field: the live values, an edit snapshot that BeginEdit takes and CancelEdit restores, and an
' accepted baseline that AcceptChanges writes and the Original properties expose. Data comes in
' through LoadDataFromDto, which pushes each dto field through the property setters between
' StartDataLoad and EndDataLoad, optionally accepts the result as the baseline, and then calls
' LoadDataInChildDtos. GetDto works the other way, building a fresh dto from the current values
' and flagging it as inserted or changed. Each setter raises NotifyPropertyChanged only when its
' value really changes.
Partial Public Class RefReceiveSts
    Inherits GalriVik.BaseBizDataObject

#Region " Member Variables "
    ''' <summary>
    ''' Identity copied to and from the dto; GetClone in this class does not copy it, so a clone
    ''' keeps whatever value the parameterless constructor leaves.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto loaded or built; GetDto overwrites it on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefReceiveSts
    Private m_Ref_Receive_Sts_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Snapshot taken by BeginEdit; CancelEdit copies these back into the live fields.
    ''' </summary>
    Private m_OldRef_Receive_Sts_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Baseline set by AcceptChanges and read through the Original properties; until AcceptChanges
    ''' first runs, every one of these is Nothing.
    ''' </summary>
    Private m_OrgRef_Receive_Sts_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
#End Region
#Region " Friend Variables "
    ''' <summary>
    ''' Collection that CancelEdit removes a new, cancelled object from; Nothing means no removal
    ''' happens.
    ''' </summary>
    Friend m_ParentList As RefReceiveStsCollection
#End Region

#Region " Constructors "
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the fields directly, so no change notification fires, LoadNew is not called, and the
    ''' Original baseline stays empty until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nRef_Receive_Sts_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub
#End Region

#Region " Public Properties "
    Public Property ParentList() As RefReceiveStsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefReceiveStsCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline before the base class completes its own
    ''' acceptance, so the Original properties match the live values afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of a nested run takes the snapshot; later BeginEdit calls keep the
    ''' earlier values, so CancelEdit returns to the state before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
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
    ''' Restores the snapshot by writing fields directly, so no NotifyPropertyChanged is raised for
    ''' the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Receive_Sts_CD = m_OldRef_Receive_Sts_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' This check does not depend on m_Editing, so a new object that has a parent list is
        ' removed from it even when no edit was open.
        If m_NewObject And (Not m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal Value As String)
            ' The setter stores a value only when it goes from Nothing or "" to text, from text to
            ' Nothing or "", or between two different texts compared case-sensitively; for
            ' example, "a" to "A" notifies, but Nothing to "" matches no branch and the field
            ' stays Nothing.
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD)) And String.IsNullOrEmpty(Value) Then
                m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD)) AndAlso (Not Value.Equals(m_Ref_Receive_Sts_CD)) Then
                m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            ' An unset field comes back as an empty Nullable; otherwise the stored date is wrapped
            ' in a new Nullable.
            If Not m_Creat_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' Same three cases as the string setters, with HasValue in place of the empty test;
            ' two set dates that compare equal leave the field and listeners untouched.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso (Not Value.Equals(m_Creat_DT)) Then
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
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso (Not Value.Equals(m_Mod_DT)) Then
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
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not Value.Equals(m_Mod_BY)) Then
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
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, not the value from the last BeginEdit.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Receive_Sts_CD() As String
        Get
            Return m_OrgRef_Receive_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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

    ''' <summary>
    ''' The key is the live code, so it follows any later change to Ref_Receive_Sts_CD rather than
    ''' the accepted baseline.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Ref_Receive_Sts_CD
        End Get
    End Property

#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Loads and accepts the dto, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefReceiveSts)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A dto of Nothing throws at the first member access, after StartDataLoad has already run and
    ''' before EndDataLoad is reached.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefReceiveSts, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Going through the setter means a dto value of "" over a field that holds Nothing leaves
        ' Nothing in place.
        Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        EndDataLoad()
        ' With Accept False the baseline keeps its earlier values, so the Original properties can
        ' still differ from what was just loaded.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after any acceptance, whether or not the scalar values were accepted.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on each call instead of reusing the one that was loaded.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefReceiveSts
        m_Dto = New PosCommon.dtoRefReceiveSts
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object gets IsInserted only; HasChanges is set just for objects that are not
        ' inserted.
        If (IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (Me.HasChanges) Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        ' m_Dto already holds the new dto here, so code that reads m_Dto during this call sees the
        ' filled copy.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is made through the setters of a fresh object, so ParentList, DtoGUID, and the edit
    ''' and Original values are not carried over.
    ''' </summary>
    Public Function GetClone() As RefReceiveSts
        Return New RefReceiveSts() With {.Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD, .Name_TX = Me.Name_TX, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN}
    End Function

#End Region

End Class
