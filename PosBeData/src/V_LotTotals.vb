' Editable BaseBizDataObject for a lot ID and a lot total, moved to and from dtoV_LotTotals. Each
' value has a current field, an Old field saved by BeginEdit for CancelEdit, and an Org field
' saved by AcceptChanges for the Original properties. LoadDataFromDto and GetDto copy values and
' flags between the object and its DTO, and Lot_ID serves as PkId.
Imports GalriVik
Imports PosCommon

Public Class V_LotTotals
    Inherits BaseBizDataObject
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last DTO loaded or built; GetDto always replaces it with a new one.
    ''' </summary>
    Private m_Dto As dtoV_LotTotals
    Private m_Lot_ID As System.Nullable(Of Decimal)
    Private m_LotTotal As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Saved by the first BeginEdit of an edit, restored by CancelEdit.
    ''' </summary>
    Private m_OldLot_ID As System.Nullable(Of Decimal)
    Private m_OldLotTotal As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted values; Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgLot_ID As System.Nullable(Of Decimal)
    Private m_OrgLotTotal As System.Nullable(Of Decimal)
    Friend m_ParentList As V_LotTotalsCollection
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes both fields directly: no notification, no LoadNew call, Original values unset.
    ''' </summary>
    Public Sub New(ByVal nLot_ID As System.Nullable(Of Decimal), _
                    ByVal nLotTotal As System.Nullable(Of Decimal))
        MyBase.New()
        m_Lot_ID = nLot_ID
        m_LotTotal = nLotTotal
    End Sub
    Public Property ParentList() As V_LotTotalsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_LotTotalsCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Org copies come first so the Original properties match the accepted state once the base
    ''' accept completes.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgLot_ID = m_Lot_ID
        m_OrgLotTotal = m_LotTotal
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' A repeated BeginEdit during an edit keeps the first snapshot.
        If Not m_Editing Then
            m_OldLot_ID = m_Lot_ID
            m_OldLotTotal = m_LotTotal
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Lot_ID = m_OldLot_ID
            m_LotTotal = m_OldLotTotal
        End If
        ' Runs whether or not an edit was open, so cancelling a new listed object removes it from
        ' its list.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Lot_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Lot_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Lot_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Notifies only on empty-to-set, set-to-empty, or a different value; an equal Decimal
            ' such as 2.50 over 2.5 leaves the field unchanged.
            If Value.HasValue And Not m_Lot_ID.HasValue Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            ElseIf m_Lot_ID.HasValue And Not Value.HasValue Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            ElseIf Value.HasValue And m_Lot_ID.HasValue Then
                If Not Value.Equals(m_Lot_ID) Then
                    m_Lot_ID = Value
                    NotifyPropertyChanged("Lot_ID")
                End If
            End If
        End Set
    End Property
    Public Property LotTotal() As System.Nullable(Of Decimal)
        Get
            If Not m_LotTotal.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_LotTotal.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_LotTotal.HasValue Then
                m_LotTotal = Value
                NotifyPropertyChanged("LotTotal")
            ElseIf m_LotTotal.HasValue And Not Value.HasValue Then
                m_LotTotal = Value
                NotifyPropertyChanged("LotTotal")
            ElseIf Value.HasValue And m_LotTotal.HasValue Then
                If Not Value.Equals(m_LotTotal) Then
                    m_LotTotal = Value
                    NotifyPropertyChanged("LotTotal")
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property OriginalLot_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLot_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLotTotal() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLotTotal
        End Get
    End Property
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Key is Lot_ID; an empty Lot_ID boxes to Nothing.
            Return Lot_ID
        End Get
    End Property
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_LotTotals)
        ' Loads and accepts in one call.
        LoadDataFromDto(dto, True)
    End Sub
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_LotTotals, ByVal Accept As Boolean)
        ' Values pass through the setters between StartDataLoad and EndDataLoad; with Accept False
        ' the Org fields keep their prior values.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Lot_ID = dto.Lot_ID
        LotTotal = dto.LotTotal
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As dtoV_LotTotals
        m_Dto = New dtoV_LotTotals
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted is checked first, so an inserted object never carries HasChanges in its DTO.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Lot_ID = Lot_ID
        m_Dto.LotTotal = LotTotal
        GetChildDtos()
        Return m_Dto
    End Function
    Public Function GetClone() As V_LotTotals
        ' The object initializer runs the parameterless constructor and then both setters; DtoGUID
        ' is not assigned, so the clone keeps the value the constructor leaves, and parent list,
        ' deletion flag and Original values are not copied.
        Return New V_LotTotals With {.Lot_ID = Lot_ID, .LotTotal = LotTotal}
    End Function
End Class
