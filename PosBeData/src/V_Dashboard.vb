' Holds one dashboard row (department ID and name, dollars sold, a sale detail date and a
' transaction count) as an editable business object built on BaseBizDataObject. Each value lives
' in three fields: the current one, an Old copy taken by BeginEdit so CancelEdit can roll back,
' and an Org copy taken by AcceptChanges and exposed through the Original properties.
' LoadDataFromDto fills the object from a dtoV_Dashboard between StartDataLoad and EndDataLoad and
' by default accepts the result. GetDto builds a fresh dto from the current values plus an insert
' or change flag. Setters raise NotifyPropertyChanged only when a value really changes.
Imports System
Imports PosCommon
Imports GalriVik

Public Class V_Dashboard
    Inherits BaseBizDataObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Identity passed to and from the data layer; LoadDataFromDto copies it in, GetDto copies it
    ''' out and GetClone replaces it with a new Guid.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The last dto loaded or built; GetDto overwrites it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_Dashboard
    ''' <summary>
    ''' For each value here and below, the plain field is current, the Old field is the BeginEdit
    ''' snapshot and the Org field is the AcceptChanges snapshot.
    ''' </summary>
    Private m_Dept_ID, m_OldDept_ID, m_OrgDept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX, m_OldDept_Name_TX, m_OrgDept_Name_TX As String
    Private m_Dol_Sold_NR, m_OldDol_Sold_NR, m_OrgDol_Sold_NR As Nullable(Of Decimal)
    Private m_Sale_Dtl_DT, m_OldSale_Dtl_DT, m_OrgSale_Dtl_DT As Nullable(Of DateTime)
    Private m_Transaction_Count, m_OldTransaction_Count, m_OrgTransaction_Count As Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a new object
    ''' from its list.
    ''' </summary>
    Friend m_ParentList As V_DashboardCollection
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Goes through LoadNew, unlike the constructor below, which writes the fields directly.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields without the setters, so no change notifications are raised and the
    ''' Original properties stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nDept_ID As Nullable(Of Decimal), _
            ByVal nDept_Name_TX As String, _
            ByVal nDol_Sold_NR As Nullable(Of Decimal), _
            ByVal nSale_Dtl_DT As Nullable(Of DateTime), _
            ByVal nTransaction_Count As Nullable(Of Decimal))
        m_Dept_ID = nDept_ID
        m_Dept_Name_TX = nDept_Name_TX
        m_Dol_Sold_NR = nDol_Sold_NR
        m_Sale_Dtl_DT = nSale_Dtl_DT
        m_Transaction_Count = nTransaction_Count
    End Sub

#End Region

#Region " Public Properties "
    Public Property ParentList As V_DashboardCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_DashboardCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region " Public Methods "
    Public Overrides Sub AcceptChanges()
        ' Makes the current values the baseline that the Original properties return, before the
        ' base class finishes its own accept step.
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgDol_Sold_NR = m_Dol_Sold_NR
        m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
        m_OrgTransaction_Count = m_Transaction_Count
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Snapshots only when no edit is open, so a second BeginEdit during the same edit keeps
        ' the first snapshot and CancelEdit returns to the values from before the first call.
        If m_Editing = False Then
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldDol_Sold_NR = m_Dol_Sold_NR
            m_OldSale_Dtl_DT = m_Sale_Dtl_DT
            m_OldTransaction_Count = m_Transaction_Count
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the snapshot straight into the fields, so no PropertyChanged notifications are
        ' raised for the rolled-back values.
        If m_Editing Then
            m_Dept_ID = m_OldDept_ID
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Dol_Sold_NR = m_OldDol_Sold_NR
            m_Sale_Dtl_DT = m_OldSale_Dtl_DT
            m_Transaction_Count = m_OldTransaction_Count
        End If
        ' A new object whose edit is cancelled is removed from its parent collection when it has
        ' one.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
#End Region

#Region " Public Properties - Passed to and from Data Layer "
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Dept_ID As Nullable(Of Decimal)
        Get
            ' Returns Nothing for an empty value, otherwise the stored number, which converts back
            ' to a Nullable.
            If m_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Only three cases store and notify: empty to set, set to empty, or set to a different
            ' number; Nothing over Nothing or an equal number does nothing. Decimal equality
            ' compares numeric value, so 5.00 over 5.0 raises no notification.
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                'First Value  
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
                '3rd Changed Value 
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public Property Dept_Name_TX As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty treats Nothing and "" alike, so neither replaces the other:
            ' assigning "" to a Nothing field leaves it Nothing and raises no notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                'First Value  
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
                '2nd Nulled Value
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX) Then
                '3rd Changed Value 
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

    Public Property Dol_Sold_NR As Nullable(Of Decimal)
        Get
            If m_Dol_Sold_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Dol_Sold_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Setting 12.5 over Nothing stores it and notifies; setting 12.5 again matches no case
            ' and is ignored.
            If Value.HasValue And Not m_Dol_Sold_NR.HasValue Then
                'First Value  
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf m_Dol_Sold_NR.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf Value.HasValue AndAlso m_Dol_Sold_NR.HasValue AndAlso Not Value.Equals(m_Dol_Sold_NR) Then
                '3rd Changed Value 
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            End If
        End Set
    End Property

    Public Property Sale_Dtl_DT As Nullable(Of DateTime)
        Get
            If m_Sale_Dtl_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_Dtl_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Equals compares the full DateTime including time of day, so a later time on the same
            ' date counts as a change.
            If Value.HasValue And Not m_Sale_Dtl_DT.HasValue Then
                'First Value  
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf m_Sale_Dtl_DT.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf Value.HasValue AndAlso m_Sale_Dtl_DT.HasValue AndAlso Not Value.Equals(m_Sale_Dtl_DT) Then
                '3rd Changed Value 
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            End If
        End Set
    End Property

    Public Property Transaction_Count As Nullable(Of Decimal)
        Get
            If m_Transaction_Count Is Nothing Then
                Return Nothing
            Else
                Return m_Transaction_Count.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Transaction_Count.HasValue Then
                'First Value  
                m_Transaction_Count = Value
                NotifyPropertyChanged("Transaction_Count")
            ElseIf m_Transaction_Count.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Transaction_Count = Value
                NotifyPropertyChanged("Transaction_Count")
            ElseIf Value.HasValue AndAlso m_Transaction_Count.HasValue AndAlso Not Value.Equals(m_Transaction_Count) Then
                '3rd Changed Value 
                m_Transaction_Count = Value
                NotifyPropertyChanged("Transaction_Count")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Value as of the last AcceptChanges, or Nothing if it has never been called.
    ''' </summary>
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDol_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgDol_Sold_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Dtl_DT() As Nullable(Of Date)
        Get
            Return m_OrgSale_Dtl_DT
        End Get
    End Property

    Public ReadOnly Property OriginalTransaction_Count() As Nullable(Of Decimal)
        Get
            Return m_OrgTransaction_Count
        End Get
    End Property

    ''' <summary>
    ''' This row type has no primary key; the base class gets Nothing for every instance.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region " Public Methods to support passing elements to and from Data Layer "
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Dashboard)
        ' Loads and accepts, so the loaded values also become the Original values.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_Dashboard, ByVal Accept As Boolean)
        ' Values go through the setters, so the change rules above apply and a Nothing in the dto
        ' clears a value that was set.
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Dept_ID = dto.Dept_ID
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Dol_Sold_NR = dto.Dol_Sold_NR
        Me.Sale_Dtl_DT = dto.Sale_Dtl_DT
        Me.Transaction_Count = dto.Transaction_Count
        Me.EndDataLoad()
        ' With Accept False the loaded values stay pending against the previous Original values.
        If Accept Then Me.AcceptChanges()
        ' Child dtos are handled last, after the parent fields and the optional accept step.
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_Dashboard
        m_Dto = New dtoV_Dashboard
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes priority: an inserted object sends only IsInserted, and HasChanges is set
        ' only for an existing object with changes; otherwise both stay as the new dto left them.
        If Me.IsInserted Then m_Dto.IsInserted = True Else If Me.HasChanges Then m_Dto.HasChanges = True
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        m_Dto.Dol_Sold_NR = Me.Dol_Sold_NR
        m_Dto.Sale_Dtl_DT = Me.Sale_Dtl_DT
        m_Dto.Transaction_Count = Me.Transaction_Count
        ' Runs after every field has been copied into the new dto.
        Me.GetChildDtos()
        Return m_Dto
    End Function
#End Region

#Region " Methods used to with UI only "
    Public Function GetClone() As V_Dashboard
        ' Built with the parameterless constructor and filled through the setters, so every
        ' non-empty value raises a notification on the clone; ParentList, the delete flag and the
        ' Original values are not copied.
        Dim Cloned As New V_Dashboard
        ' cloned item will not be deleted or marked dirty so its dto fields will not be cloned
        Cloned.DtoGUID = Guid.NewGuid
        Cloned.Dept_ID = Me.Dept_ID
        Cloned.Dept_Name_TX = Me.Dept_Name_TX
        Cloned.Dol_Sold_NR = Me.Dol_Sold_NR
        Cloned.Sale_Dtl_DT = Me.Sale_Dtl_DT
        Cloned.Transaction_Count = Me.Transaction_Count
        Return Cloned
    End Function

#End Region

End Class
