' Represents one row of a discount report (a store ID and name, a discount name, an amount, a
' quantity and a sale date) as a change-tracked object exchanged with
' PosCommon.dtoV_ItemDiscountReport. It has no key, so PkId returns Nothing. Each value has a live
' field set through a change-detecting property, an Old copy for BeginEdit and CancelEdit, and an
' Org copy taken by AcceptChanges and read through the Original properties. LoadDataFromDto fills
' and, by default, accepts the live values; GetDto copies them back with insert and change flags;
' GetClone copies them onto a new object with a fresh DtoGUID.
Imports GalriVik
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Compression

<Serializable()> _
Public Class V_ItemDiscountReport
    Inherits BaseBizDataObject

#Region " Custom Code "
#End Region

#Region " Class Members "

    Private m_DtoGUID As Guid
    Private m_Dto As PosCommon.dtoV_ItemDiscountReport
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' The two text fields follow different change rules from the nullable fields: their setters
    ''' treat Nothing and an empty string as the same value.
    ''' </summary>
    Private m_Store_Name_TX As String
    Private m_Discount_Name_TX As String
    Private m_Amnt_Nr As Decimal?
    Private m_Qty As Decimal?
    Private m_Sale_DT As Date?
    ''' <summary>
    ''' Snapshot from the first BeginEdit, written back by CancelEdit.
    ''' </summary>
    Private m_OldStore_ID As Decimal?
    Private m_OldStore_Name_TX As String
    Private m_OldDiscount_Name_TX As String
    Private m_OldAmnt_Nr As Decimal?
    Private m_OldQty As Decimal?
    Private m_OldSale_DT As Date?
    ''' <summary>
    ''' Values at the last AcceptChanges, which also runs by default at the end of LoadDataFromDto.
    ''' </summary>
    Private m_OrgStore_ID As Decimal?
    Private m_OrgStore_Name_TX As String
    Private m_OrgDiscount_Name_TX As String
    Private m_OrgAmnt_Nr As Decimal?
    Private m_OrgQty As Decimal?
    Private m_OrgSale_DT As Date?
    ''' <summary>
    ''' Not serialized; after binary deserialization the row has no parent list until one is
    ''' assigned.
    ''' </summary>
    <NonSerialized()> Friend m_ParentList As V_ItemDiscountReportCollection

#End Region

#Region " Constructors "

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Sets all six fields directly: no notifications, no LoadNew, and the Original values stay
    ''' Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nStore_ID As Decimal?, ByVal nStore_Name_TX As String, ByVal nDiscount_Name_TX As String, ByVal nAmnt_Nr As Decimal?, ByVal nQty As Decimal?, ByVal nSale_DT As Date?)
        m_Store_ID = nStore_ID
        m_Store_Name_TX = nStore_Name_TX
        m_Discount_Name_TX = nDiscount_Name_TX
        m_Amnt_Nr = nAmnt_Nr
        m_Qty = nQty
        m_Sale_DT = nSale_DT
    End Sub

#End Region

#Region " BaseBizDataObject Overrides "

    Public Property ParentList() As V_ItemDiscountReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_ItemDiscountReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Fixes the current six values as the originals, then hands over to the base class.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgStore_ID = m_Store_ID
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgDiscount_Name_TX = m_Discount_Name_TX
        m_OrgAmnt_Nr = m_Amnt_Nr
        m_OrgQty = m_Qty
        m_OrgSale_DT = m_Sale_DT
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is open, so a second BeginEdit keeps the pre-edit
    ''' values.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldStore_ID = m_Store_ID
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldDiscount_Name_TX = m_Discount_Name_TX
            m_OldAmnt_Nr = m_Amnt_Nr
            m_OldQty = m_Qty
            m_OldSale_DT = m_Sale_DT
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back by direct field writes, so no change notifications are raised.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Store_ID = m_OldStore_ID
            m_Store_Name_TX = m_OldStore_Name_TX
            m_Discount_Name_TX = m_OldDiscount_Name_TX
            m_Amnt_Nr = m_OldAmnt_Nr
            m_Qty = m_OldQty
            m_Sale_DT = m_OldSale_DT
        End If
        ' A new object is removed from its parent list even when CancelEdit is called with no edit
        ' open.
        If (m_NewObject) Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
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
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Store_ID Is Nothing) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Not m_Store_ID Is Nothing) And (Value Is Nothing) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Store_ID Is Nothing))) AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Because of IsNullOrEmpty, setting an empty string over Nothing, or Nothing over an
            ' empty string, matches no branch: the old value stays stored and no notification
            ' fires. Non-empty values compare with case-sensitive ordinal Equals, so changing Main
            ' to MAIN does notify.
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Store_Name_TX)) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Store_Name_TX)) And (String.IsNullOrEmpty(Value)) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Store_Name_TX)) AndAlso (Not Value.Equals(m_Store_Name_TX)) Then
                m_Store_Name_TX = Value
                NotifyPropertyChanged("Store_Name_TX")
            End If
        End Set
    End Property

    Public Property Discount_Name_TX() As String
        Get
            Return m_Discount_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same rule as Store_Name_TX: Nothing and empty are not told apart, and an empty value
            ' is stored only when it replaces a non-empty one.
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Discount_Name_TX)) Then
                m_Discount_Name_TX = Value
                NotifyPropertyChanged("Discount_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Discount_Name_TX)) And (String.IsNullOrEmpty(Value)) Then
                m_Discount_Name_TX = Value
                NotifyPropertyChanged("Discount_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Discount_Name_TX)) AndAlso (Not Value.Equals(m_Discount_Name_TX)) Then
                m_Discount_Name_TX = Value
                NotifyPropertyChanged("Discount_Name_TX")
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
        Set(ByVal Value As Decimal?)
            ' Decimal equality ignores scale, so setting 10.50 over 10.5 is no change and the
            ' stored 10.5 keeps its scale.
            If (Not Value Is Nothing) And (m_Amnt_Nr Is Nothing) Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf (Not m_Amnt_Nr Is Nothing) And (Value Is Nothing) Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Amnt_Nr Is Nothing))) AndAlso Not Value.Equals(m_Amnt_Nr) Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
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
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Qty Is Nothing) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf (Not m_Qty Is Nothing) And (Value Is Nothing) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Qty Is Nothing))) AndAlso Not Value.Equals(m_Qty) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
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
        Set(ByVal Value As Date?)
            ' Compared with DateTime equality, which looks at the ticks only, so a date that
            ' differs just in its Kind does not count as a change and is not stored.
            If (Not Value Is Nothing) And (m_Sale_DT Is Nothing) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (Not m_Sale_DT Is Nothing) And (Value Is Nothing) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Sale_DT Is Nothing))) AndAlso Not Value.Equals(m_Sale_DT) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalStore_ID As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Name_TX As String
        Get
            Return m_OrgStore_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDiscount_Name_TX As String
        Get
            Return m_OrgDiscount_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_Nr As Decimal?
        Get
            Return m_OrgAmnt_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalQty As Decimal?
        Get
            Return m_OrgQty
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DT As Date?
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    ''' <summary>
    ''' No key, so PkId gives Nothing for every row.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region " LoadFromDto "

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemDiscountReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fills the six values through the setters between StartDataLoad and EndDataLoad, so the
    ''' empty-string and equality rules above also apply to loaded data.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemDiscountReport, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is loaded from the DTO and sent back by GetDto but is not part of the edit
        ' snapshot, so CancelEdit does not restore it.
        Me.IsDeleted = dto.IsDeleted
        Me.Store_ID = dto.Store_ID
        Me.Store_Name_TX = dto.Store_Name_TX
        Me.Discount_Name_TX = dto.Discount_Name_TX
        Me.Amnt_Nr = dto.Amnt_Nr
        Me.Qty = dto.Qty
        Me.Sale_DT = dto.Sale_DT

        EndDataLoad()
        ' Accept True, the default through the one-argument overload, makes the loaded values the
        ' originals; False keeps the previous originals.
        If (Accept) Then AcceptChanges()

        ' Runs after the accept step in both cases.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region " GetDto "

    Public Function GetDto() As PosCommon.dtoV_ItemDiscountReport
        ' Each call replaces m_Dto with a new DTO built from the live values.
        m_Dto = New PosCommon.dtoV_ItemDiscountReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' At most one of the two flags is set, with IsInserted taking precedence over HasChanges.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Store_Name_TX = Me.Store_Name_TX
        m_Dto.Discount_Name_TX = Me.Discount_Name_TX
        m_Dto.Amnt_Nr = Me.Amnt_Nr
        m_Dto.Qty = Me.Qty
        m_Dto.Sale_DT = Me.Sale_DT
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

#Region " GetClone "

    Public Function GetClone() As V_ItemDiscountReport

        ' The clone gets a new DtoGUID and the six values through the setters; IsDeleted, the
        ' Original values and the parent list are not carried over.
        Return New V_ItemDiscountReport() With _
            {.DtoGUID = Guid.NewGuid, _
            .Store_ID = Me.Store_ID, _
            .Store_Name_TX = Me.Store_Name_TX, _
            .Discount_Name_TX = Me.Discount_Name_TX, _
            .Amnt_Nr = Me.Amnt_Nr, _
            .Qty = Me.Qty, _
            .Sale_DT = Me.Sale_DT}

    End Function

#End Region

#Region " Custom Methods "

#End Region


End Class
