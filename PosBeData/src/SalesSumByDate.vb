' Wraps one dated sales summary row (sale id, sales number, date, store and a report-exclusion
' flag) as an editable business object on the GalriVik base. Data arrives through LoadDataFromDto
' and leaves through GetDto. Between those calls the object keeps three copies of the five fields:
' current values, accepted originals set by AcceptChanges, and an edit snapshot used by BeginEdit
' and CancelEdit. Property setters raise change notifications only when a value really changes.
' SalesWeek and the three comparison values are held only here; they are not loaded from the DTO,
' written to it, or cloned.
Imports GalriVik
Imports PosCommon

Public Class SalesSumByDate
    Inherits GalriVik.BaseBizDataObject



    ''' <summary>
    ''' Identity carried to and from the DTO; GetClone gives the copy a new one so the two stay
    ''' distinct.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO last loaded, or the one GetDto built most recently; each GetDto call replaces
    ''' it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoSalesSumByDate

    ''' <summary>
    ''' These four values stay only on this object and are not part of the DTO or of GetClone, so
    ''' callers must fill them again after a load or a clone.
    ''' </summary>
    Public Property SalesWeek As Integer
    Public Property DollarChange As Decimal?
    Public Property PercentChange As Decimal?
    Public Property PreviousYearSum As Decimal?

    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the fields directly, so no notifications fire and LoadNew is not called; the Original
    ''' values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nsale_id As Decimal?, ByVal nSales_NR As Decimal?, ByVal nsale_dt As Date?, ByVal nstore_id As Decimal?, ByVal nExclude_From_Report_YN As String)
        m_sale_id = nsale_id
        m_Sales_NR = nSales_NR
        m_sale_dt = nsale_dt
        m_store_id = nstore_id
        m_Exclude_From_Report_YN = nExclude_From_Report_YN
    End Sub

    ''' <summary>
    ''' Set by the owning collection so that CancelEdit can remove an unsaved new row from it.
    ''' </summary>
    Friend m_ParentList As SalesSumByDateCollection
    Public Property ParentList() As SalesSumByDateCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As SalesSumByDateCollection)
            m_ParentList = value
        End Set
    End Property

    Private m_sale_id As Decimal?
    Private m_Sales_NR As Decimal?
    Private m_sale_dt As Date?
    Private m_store_id As Decimal?
    Private m_Exclude_From_Report_YN As String
    ''' <summary>
    ''' Accepted values exposed through the Original properties, refreshed only by AcceptChanges.
    ''' </summary>
    Private m_Orgsale_id As Decimal?
    Private m_OrgSales_NR As Decimal?
    Private m_Orgsale_dt As Date?
    Private m_Orgstore_id As Decimal?
    Private m_OrgExclude_From_Report_YN As String
    ''' <summary>
    ''' Snapshot taken when an edit starts, restored by CancelEdit.
    ''' </summary>
    Private m_Oldsale_id As Decimal?
    Private m_OldSales_NR As Decimal?
    Private m_Oldsale_dt As Date?
    Private m_Oldstore_id As Decimal?
    Private m_OldExclude_From_Report_YN As String
    ''' <summary>
    ''' Copies the current values into the originals before the base class accepts its own state, so
    ''' the Original properties match what was just accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_Orgsale_id = m_sale_id
        m_OrgSales_NR = m_Sales_NR
        m_Orgsale_dt = m_sale_dt
        m_Orgstore_id = m_store_id
        m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first call; a nested BeginEdit keeps the first
        ' snapshot, so a cancel goes back to the state before the whole edit.
        If m_Editing = False Then
            m_Oldsale_id = m_sale_id
            m_OldSales_NR = m_Sales_NR
            m_Oldsale_dt = m_sale_dt
            m_Oldstore_id = m_store_id
            m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
        End If

        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the snapshot only if an edit is open. A new row that has a parent list is removed
    ''' from that list even when no edit was open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_sale_id = m_Oldsale_id
            m_Sales_NR = m_OldSales_NR
            m_sale_dt = m_Oldsale_dt
            m_store_id = m_Oldstore_id
            m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN
        End If
        'Remove record from list
        If Me.m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property sale_id() As Decimal?
        Get
            If (Not m_sale_id.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_sale_id.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' The three branches cover Nothing to a value, a value to Nothing, and one value to a
            ' different one. For example, if the field holds 5, setting 5 changes nothing and
            ' raises no event, while setting Nothing takes the second branch.
            If (Value.HasValue And Not m_sale_id.HasValue) Then
                m_sale_id = Value
                NotifyPropertyChanged("sale_id")
            ElseIf (m_sale_id.HasValue And Not Value.HasValue) Then
                m_sale_id = Value
                NotifyPropertyChanged("sale_id")
            ElseIf (Value.HasValue AndAlso m_sale_id.HasValue AndAlso Not (Value.Equals(m_sale_id))) Then
                m_sale_id = Value
                NotifyPropertyChanged("sale_id")
            End If
        End Set
    End Property
    Public Property Sales_NR() As Decimal?
        Get
            If (Not m_Sales_NR.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_Sales_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_Sales_NR.HasValue) Then
                m_Sales_NR = Value
                NotifyPropertyChanged("Sales_NR")
            ElseIf (m_Sales_NR.HasValue And Not Value.HasValue) Then
                m_Sales_NR = Value
                NotifyPropertyChanged("Sales_NR")
            ElseIf (Value.HasValue AndAlso m_Sales_NR.HasValue AndAlso Not (Value.Equals(m_Sales_NR))) Then
                m_Sales_NR = Value
                NotifyPropertyChanged("Sales_NR")
            End If
        End Set
    End Property
    Public Property sale_dt() As Date?
        Get
            If (Not m_sale_dt.HasValue) Then
                Return Nothing
            Else
                Return New Date?(m_sale_dt.Value)
            End If
        End Get
        Set(ByVal Value As Date?)
            If (Value.HasValue And Not m_sale_dt.HasValue) Then
                m_sale_dt = Value
                NotifyPropertyChanged("sale_dt")
            ElseIf (m_sale_dt.HasValue And Not Value.HasValue) Then
                m_sale_dt = Value
                NotifyPropertyChanged("sale_dt")
            ElseIf (Value.HasValue AndAlso m_sale_dt.HasValue AndAlso Not (Value.Equals(m_sale_dt))) Then
                m_sale_dt = Value
                NotifyPropertyChanged("sale_dt")
            End If
        End Set
    End Property
    Public Property store_id() As Decimal?
        Get
            If (Not m_store_id.HasValue) Then
                Return Nothing
            Else
                Return New Decimal?(m_store_id.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And Not m_store_id.HasValue) Then
                m_store_id = Value
                NotifyPropertyChanged("store_id")
            ElseIf (m_store_id.HasValue And Not Value.HasValue) Then
                m_store_id = Value
                NotifyPropertyChanged("store_id")
            ElseIf (Value.HasValue AndAlso m_store_id.HasValue AndAlso Not (Value.Equals(m_store_id))) Then
                m_store_id = Value
                NotifyPropertyChanged("store_id")
            End If
        End Set
    End Property
    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same here. If the field holds "Y" and ""
            ' is set, it stores "" and notifies; setting Nothing after that matches no branch, so
            ' "" stays in the field.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Exclude_From_Report_YN)) Then
                    m_Exclude_From_Report_YN = Value
                    NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) And String.IsNullOrEmpty(Value)) Then
                    m_Exclude_From_Report_YN = Value
                    NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) AndAlso Not (Value.Equals(m_Exclude_From_Report_YN))) Then
                    m_Exclude_From_Report_YN = Value
                    NotifyPropertyChanged("Exclude_From_Report_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stays Nothing until AcceptChanges runs, for example after a plain LoadDataFromDto or the
    ''' direct-field constructor.
    ''' </summary>
    Public ReadOnly Property Originalsale_id() As Decimal?
        Get
            Return m_Orgsale_id
        End Get
    End Property
    Public ReadOnly Property OriginalSales_NR() As Decimal?
        Get
            Return m_OrgSales_NR
        End Get
    End Property
    Public ReadOnly Property Originalsale_dt() As Date?
        Get
            Return m_Orgsale_dt
        End Get
    End Property
    Public ReadOnly Property Originalstore_id() As Decimal?
        Get
            Return m_Orgstore_id
        End Get
    End Property
    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property

    ''' <summary>
    ''' The key is the sale date, so two rows with the same date share a key, and a row with no date
    ''' has a key of Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return sale_dt
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts at once, so a freshly loaded object shows no pending changes against its
    ''' originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSalesSumByDate)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' The setters run between StartDataLoad and EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSalesSumByDate, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        sale_id = dto.sale_id
        Sales_NR = dto.Sales_NR
        sale_dt = dto.sale_dt
        store_id = dto.store_id
        Exclude_From_Report_YN = dto.Exclude_From_Report_YN
        EndDataLoad()
        ' With Accept False, the loaded values become current while the originals keep their
        ' earlier values.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after the accept step, so any child loading happens after this row's originals are
        ' already set.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call instead of reusing the loaded one, so the values sent are
    ''' always the current ones.
    ''' </summary>
    Public Function GetDto() As dtoSalesSumByDate
        m_Dto = New dtoSalesSumByDate
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority: an inserted row is sent with only that flag set, even if it
        ' was later edited.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.sale_id = sale_id
        m_Dto.Sales_NR = Sales_NR
        m_Dto.sale_dt = sale_dt
        m_Dto.store_id = store_id
        m_Dto.Exclude_From_Report_YN = Exclude_From_Report_YN
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' The copy is built through the setters and is never accepted, so its Original values are
    ''' Nothing. It has no parent list, and it does not carry over the deleted state or the
    ''' comparison values.
    ''' </summary>
    Public Function GetClone() As SalesSumByDate
        Dim _obj As New SalesSumByDate
        ' A new GUID keeps the clone from being matched to this row's DTO.
        _obj.DtoGUID = System.Guid.NewGuid
        _obj.sale_id = sale_id
        _obj.Sales_NR = Sales_NR
        _obj.sale_dt = sale_dt
        _obj.store_id = store_id
        _obj.Exclude_From_Report_YN = Exclude_From_Report_YN
        Return _obj
    End Function

End Class
