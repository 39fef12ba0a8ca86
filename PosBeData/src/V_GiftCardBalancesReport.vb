' Holds one row of a gift-card balances report: a card number, an amount and a date. Each value
' has an edit snapshot, taken by BeginEdit and restored by CancelEdit, and an accepted snapshot,
' taken by AcceptChanges and read through the Original properties. LoadDataFromDto fills the
' fields from a dto through the setters and can accept them at once. GetDto and GetClone copy the
' current values out into a new dto or a new object.
Imports GalriVik
Imports PosCommon

Public Class V_GiftCardBalancesReport
    Inherits BaseBizDataObject

#Region " Class Member Declarations "
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Replaced by each LoadDataFromDto and GetDto call.
    ''' </summary>
    Private m_Dto As dtoV_GiftCardBalancesReport
    Private m_Card_No_TX As String
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Trans_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Edit snapshot, written by BeginEdit and restored by CancelEdit.
    ''' </summary>
    Private m_OldCard_No_TX As String
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldTrans_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Accepted snapshot, written only by AcceptChanges.
    ''' </summary>
    Private m_OrgCard_No_TX As String
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgTrans_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Friend, so other code in the assembly can set it directly; CancelEdit uses it to remove a
    ''' new object from its list.
    ''' </summary>
    Friend m_ParentList As V_GiftCardBalancesReportCollection

#End Region


#Region " Constuctors "
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Sets the fields directly, with no notification and without LoadNew; the snapshots stay
    ''' Nothing.
    ''' </summary>
    Public Sub New(ByVal nCard_No_TX As String, ByVal nAmnt_NR As System.Nullable(Of Decimal),
                   ByVal nTrans_DT As System.Nullable(Of Date))
        m_Card_No_TX = nCard_No_TX
        m_Amnt_NR = nAmnt_NR
        m_Trans_DT = nTrans_DT
    End Sub

#End Region
    Public Property ParentList() As V_GiftCardBalancesReportCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal vParent As V_GiftCardBalancesReportCollection)
            Me.m_ParentList = vParent
        End Set
    End Property
    ''' <summary>
    ''' Takes the baseline before the base class runs its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCard_No_TX = m_Card_No_TX
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgTrans_DT = m_Trans_DT
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first call, so nested BeginEdit calls keep the
        ' earliest values.
        If Not m_Editing Then
            m_OldCard_No_TX = m_Card_No_TX
            m_OldAmnt_NR = m_Amnt_NR
            m_OldTrans_DT = m_Trans_DT
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Card_No_TX = m_OldCard_No_TX
            m_Amnt_NR = m_OldAmnt_NR
            m_Trans_DT = m_OldTrans_DT
        End If
        ' Runs even when no edit was open, so a new object in a list is removed on any CancelEdit.
        If m_NewObject And (Not m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#Region " Define Public Properties"

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Card_No_TX() As String
        Get
            Return m_Card_No_TX
        End Get
        Set(ByVal Value As String)
            ' Stores and notifies only on a real change. Nothing and "" are treated as equal, so
            ' either one set over the other is ignored. Equals compares case-sensitively.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_No_TX) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_Card_No_TX) And String.IsNullOrEmpty(Value) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Card_No_TX) AndAlso Not Value.Equals(m_Card_No_TX) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            End If

        End Set
    End Property

    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Amnt_NR.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same null rules as Amnt_NR apply; only a different instant counts as a change.
    ''' </summary>
    Public Property Trans_DT() As System.Nullable(Of Date)
        Get
            If Not m_Trans_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Trans_DT.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Trans_DT.HasValue Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf m_Trans_DT.HasValue And Not Value.HasValue Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Value.HasValue AndAlso m_Trans_DT.HasValue AndAlso Not Value.Equals(m_Trans_DT) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the other Original properties return Nothing until AcceptChanges has run once.
    ''' </summary>
    Public ReadOnly Property OriginalCard_No_TX() As String
        Get
            Return m_OrgCard_No_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgTrans_DT
        End Get
    End Property


#End Region

    ''' <summary>
    ''' This object reports no key value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#Region "Loading/Unpacking a dto "
    Public Sub LoadDataFromDto(ByVal dto As dtoV_GiftCardBalancesReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Accept False leaves the Original values as they were, and the child
    ''' load runs in either case.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_GiftCardBalancesReport, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' These setters apply the change rules, so "" loaded over Nothing leaves Nothing.
        Card_No_TX = dto.Card_No_TX
        Amnt_NR = dto.Amnt_NR
        Trans_DT = dto.Trans_DT
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

#End Region
#Region "Getting a dto from data in object "
    Public Function GetDto() As dtoV_GiftCardBalancesReport

        m_Dto = New dtoV_GiftCardBalancesReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority over HasChanges, so at most one of the two flags is set on the
        ' dto.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Card_No_TX = Card_No_TX
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Trans_DT = Trans_DT
        GetChildDtos()
        Return m_Dto

    End Function

#End Region
    ''' <summary>
    ''' Copies only the current values into a new object; the snapshots, IsDeleted and ParentList
    ''' stay behind.
    ''' </summary>
    Public Function GetClone() As V_GiftCardBalancesReport
        Dim lNewObject As New V_GiftCardBalancesReport
        lNewObject.DtoGUID = Guid.NewGuid
        lNewObject.Card_No_TX = Card_No_TX
        lNewObject.Amnt_NR = Amnt_NR
        lNewObject.Trans_DT = Trans_DT

        Return lNewObject
    End Function

End Class
