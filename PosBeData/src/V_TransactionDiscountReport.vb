' Represents one row of discount report data (store, store name, discount name, amount, quantity
' and sale date) as an editable business object that converts to and from
' dtoV_TransactionDiscountReport. Each of the six fields is kept in three copies: current values,
' an Old copy that BeginEdit fills and CancelEdit restores, and an Org copy that AcceptChanges
' fills and the Original properties expose. LoadDataFromDto pushes dto values through the setters
' inside a StartDataLoad/EndDataLoad pair and accepts them by default. GetDto and GetClone copy
' the current values out, and setters raise a notification only for a real change.
Imports PosCommon
Imports GalriVik

Public Class V_TransactionDiscountReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity exchanged with the dto; a clone receives a newly generated one instead of this
    ''' value.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Replaced by each LoadDataFromDto call with the caller's dto and by each GetDto call with a
    ''' new one.
    ''' </summary>
    Private m_Dto As dtoV_TransactionDiscountReport

    Private m_Store_ID As Decimal?
    Private m_Store_Name_TX As String
    Private m_Discount_Name_TX As String
    Private m_Amnt_Nr As Decimal?
    Private m_Qty As Decimal?
    Private m_Sale_DT As Date?
    
    ''' <summary>
    ''' Filled once per edit by BeginEdit and copied back by CancelEdit.
    ''' </summary>
    Private m_OldStore_ID As Decimal?
    Private m_OldStore_Name_TX As String
    Private m_OldDiscount_Name_TX As String
    Private m_OldAmnt_Nr As Decimal?
    Private m_OldQty As Decimal?
    Private m_OldSale_DT As Date?
    
    ''' <summary>
    ''' Written only by AcceptChanges, and read through the Original properties.
    ''' </summary>
    Private m_OrgStore_ID As Decimal?
    Private m_OrgStore_Name_TX As String
    Private m_OrgDiscount_Name_TX As String
    Private m_OrgAmnt_Nr As Decimal?
    Private m_OrgQty As Decimal?
    Private m_OrgSale_DT As Date?
    
    ''' <summary>
    ''' CancelEdit removes this object from the list it points to when a new object is cancelled.
    ''' </summary>
    Friend m_ParentList As PosBeData.V_TransactionDiscountReportCollection

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are set directly, without notifications and without the LoadNew call made by the
    ''' parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal nStore_ID As Decimal?, ByVal nStore_Name_TX As String, ByVal nDiscount_Name_TX As String, ByVal nAmnt_Nr As Decimal?, ByVal nQty As Decimal?, ByVal nSale_DT As Date?)
        m_Store_ID = nStore_ID
        m_Store_Name_TX = nStore_Name_TX
        m_Discount_Name_TX = nDiscount_Name_TX
        m_Amnt_Nr = nAmnt_Nr
        m_Qty = nQty
        m_Sale_DT = nSale_DT
    End Sub

    Public Property ParentList() As PosBeData.V_TransactionDiscountReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As PosBeData.V_TransactionDiscountReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Snapshots current values as accepted ones before the base accept, so Original properties
    ''' match the values just loaded or edited.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgStore_ID = Me.m_Store_ID
        m_OrgStore_Name_TX = Me.m_Store_Name_TX
        m_OrgDiscount_Name_TX = Me.m_Discount_Name_TX
        m_OrgAmnt_Nr = Me.m_Amnt_Nr
        m_OrgQty = Me.m_Qty
        m_OrgSale_DT = Me.m_Sale_DT
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A repeated BeginEdit during an open edit does not overwrite the snapshot, so rollback
    ''' returns to the values before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldStore_ID = Me.m_Store_ID
            Me.m_OldStore_Name_TX = Me.m_Store_Name_TX
            Me.m_OldDiscount_Name_TX = Me.m_Discount_Name_TX
            Me.m_OldAmnt_Nr = Me.m_Amnt_Nr
            Me.m_OldQty = Me.m_Qty
            Me.m_OldSale_DT = Me.m_Sale_DT
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolled-back values are written to the fields, not through the setters, so listeners get no
    ''' notification for them.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Store_ID = Me.m_OldStore_ID
            Me.m_Store_Name_TX = Me.m_OldStore_Name_TX
            Me.m_Discount_Name_TX = Me.m_OldDiscount_Name_TX
            Me.m_Amnt_Nr = Me.m_OldAmnt_Nr
            Me.m_Qty = Me.m_OldQty
            Me.m_Sale_DT = Me.m_OldSale_DT
        End If
        ' Independent of m_Editing: cancelling a new object with a ParentList always removes it
        ' from that list.
        If Me.m_NewObject Then
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    
    Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Stores and notifies only when nullness changes or two present values differ.
            If value.HasValue AndAlso Not m_Store_ID.HasValue Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue AndAlso Not value.HasValue Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    
    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(value As String)
            ' Nothing and an empty string count as the same here, so swapping one for the other
            ' keeps the stored value and raises no notification. Otherwise the comparison is
            ' case-sensitive.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not value.Equals(m_Store_Name_TX) Then
                m_Store_Name_TX = value
                Me.NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property
    
    Public Property Discount_Name_TX() As String
        Get
            Return m_Discount_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Discount_Name_TX) Then
                m_Discount_Name_TX = value
                Me.NotifyPropertyChanged("Discount_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Discount_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Discount_Name_TX = value
                Me.NotifyPropertyChanged("Discount_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Discount_Name_TX) AndAlso Not value.Equals(m_Discount_Name_TX) Then
                m_Discount_Name_TX = value
                Me.NotifyPropertyChanged("Discount_Name_TX")
            End If
        End Set
    End Property
    
    Public Property Amnt_Nr() As Decimal?
        Get
            If m_Amnt_Nr Is Nothing Then
                Return Nothing
            Else
                Return m_Amnt_Nr.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Decimal equality ignores trailing zeros, so with 5.5 stored, assigning 5.50 does
            ' nothing and 5.5 remains.
            If value.HasValue AndAlso Not m_Amnt_Nr.HasValue Then
                m_Amnt_Nr = value
                Me.NotifyPropertyChanged("Amnt_Nr")
            ElseIf m_Amnt_Nr.HasValue AndAlso Not value.HasValue Then
                m_Amnt_Nr = value
                Me.NotifyPropertyChanged("Amnt_Nr")
            ElseIf value.HasValue AndAlso m_Amnt_Nr.HasValue AndAlso Not value.Equals(m_Amnt_Nr) Then
                m_Amnt_Nr = value
                Me.NotifyPropertyChanged("Amnt_Nr")
            End If
        End Set
    End Property
    
    Public Property Qty() As Decimal?
        Get
            If m_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Qty.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Likewise, with a quantity of 2 stored, assigning 2.0 counts as no change.
            If value.HasValue AndAlso Not m_Qty.HasValue Then
                m_Qty = value
                Me.NotifyPropertyChanged("Qty")
            ElseIf m_Qty.HasValue AndAlso Not value.HasValue Then
                m_Qty = value
                Me.NotifyPropertyChanged("Qty")
            ElseIf value.HasValue AndAlso m_Qty.HasValue AndAlso Not value.Equals(m_Qty) Then
                m_Qty = value
                Me.NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property
    
    Public Property Sale_DT() As Date?
        Get
            If m_Sale_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(value As Date?)
            ' Dates with equal ticks are treated as equal even if their Kind differs, so such an
            ' assignment is ignored.
            If value.HasValue AndAlso Not m_Sale_DT.HasValue Then
                m_Sale_DT = value
                Me.NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue AndAlso Not value.HasValue Then
                m_Sale_DT = value
                Me.NotifyPropertyChanged("Sale_DT")
            ElseIf value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT) Then
                m_Sale_DT = value
                Me.NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    
    
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return Me.m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return Me.m_OrgStore_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDiscount_Name_TX() As String
        Get
            Return Me.m_OrgDiscount_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAmnt_Nr() As Decimal?
        Get
            Return Me.m_OrgAmnt_Nr
        End Get
    End Property
    Public ReadOnly Property OriginalQty() As Decimal?
        Get
            Return Me.m_OrgQty
        End Get
    End Property
    Public ReadOnly Property OriginalSale_DT() As Date?
        Get
            Return Me.m_OrgSale_DT
        End Get
    End Property
    ''' <summary>
    ''' No key is exposed for this row; PkId always returns Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Defaults Accept to True, so loaded values also become the Original ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_TransactionDiscountReport)
        LoadDataFromDto(dto, True)
    End Sub

''' <summary>
''' Reading dto.DtoGUID throws a NullReferenceException if dto is Nothing. Each dto value passes
''' through its setter, so only real differences from the current values are stored and notified.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_TransactionDiscountReport, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.Store_ID = dto.Store_ID
    Me.Store_Name_TX = dto.Store_Name_TX
    Me.Discount_Name_TX = dto.Discount_Name_TX
    Me.Amnt_Nr = dto.Amnt_Nr
    Me.Qty = dto.Qty
    Me.Sale_DT = dto.Sale_DT
    EndDataLoad()
    ' Accepting comes after EndDataLoad and after every field is set; with Accept False the
    ' Original properties keep their earlier values.
    If Accept Then Me.AcceptChanges()
    LoadDataInChildDtos()
End Sub

''' <summary>
''' Every call creates and stores a new dto rather than updating the previous one.
''' </summary>
Public Function GetDto() As dtoV_TransactionDiscountReport
    m_Dto = New dtoV_TransactionDiscountReport
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' Only one state flag is set: IsInserted if true, otherwise HasChanges if true, otherwise
    ' neither.
    If Me.IsInserted = True Then
        m_Dto.IsInserted = True
    ElseIf Me.HasChanges = True Then
        m_Dto.HasChanges = True
    End If
    m_Dto.Store_ID = Me.Store_ID
    m_Dto.Store_Name_TX = Me.Store_Name_TX
    m_Dto.Discount_Name_TX = Me.Discount_Name_TX
    m_Dto.Amnt_Nr = Me.Amnt_Nr
    m_Dto.Qty = Me.Qty
    m_Dto.Sale_DT = Me.Sale_DT

    ' Runs after m_Dto is assigned and filled.
    GetChildDtos()

    Return m_Dto
End Function

''' <summary>
''' The clone gets a new GUID and the six data values through its setters. IsDeleted, the snapshots
''' and ParentList are not copied.
''' </summary>
Public Function GetClone() As V_TransactionDiscountReport

    Dim newV_TransactionDiscountReport As New V_TransactionDiscountReport

    newV_TransactionDiscountReport.DtoGUID = Guid.NewGuid()

    newV_TransactionDiscountReport.Store_ID = Me.Store_ID
    newV_TransactionDiscountReport.Store_Name_TX = Me.Store_Name_TX
    newV_TransactionDiscountReport.Discount_Name_TX = Me.Discount_Name_TX
    newV_TransactionDiscountReport.Amnt_Nr = Me.Amnt_Nr
    newV_TransactionDiscountReport.Qty = Me.Qty
    newV_TransactionDiscountReport.Sale_DT = Me.Sale_DT

    Return newV_TransactionDiscountReport

End Function

    End Class
