' Wraps one row of invoice balance data (an invoice ID, a payment amount and a grand total) as a
' change-tracked business object that moves to and from PosCommon.dtoV_InvoiceLocBalance. Each
' value is held three times: the live field, an Old copy taken by BeginEdit and restored by
' CancelEdit, and an Org copy fixed by AcceptChanges and read through the Original properties.
' LoadDataFromDto fills the live values through the property setters between StartDataLoad and
' EndDataLoad and then, by default, accepts them. GetDto builds a fresh DTO from the live values
' plus the insert and change flags.
Imports GalriVik
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO.Compression

<Serializable()> _
Public Class V_InvoiceLocBalance
    Inherits BaseBizDataObject

#Region " Custom Code "
#End Region

#Region " Class Members "

    ''' <summary>
    ''' Identity carried to and from the DTO; GetClone gives the copy a new one instead of sharing
    ''' it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO passed to LoadDataFromDto or built by GetDto; GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_InvoiceLocBalance
    Private m_Invoice_ID As Decimal?
    Private m_Pymt_Amnt_NR As Decimal?
    Private m_Grand_Total_NR As Decimal?
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit and written back by CancelEdit.
    ''' </summary>
    Private m_OldInvoice_ID As Decimal?
    Private m_OldPymt_Amnt_NR As Decimal?
    Private m_OldGrand_Total_NR As Decimal?
    ''' <summary>
    ''' Values at the last AcceptChanges; on an object built with the three-argument constructor
    ''' they stay Nothing until AcceptChanges runs.
    ''' </summary>
    Private m_OrgInvoice_ID As Decimal?
    Private m_OrgPymt_Amnt_NR As Decimal?
    Private m_OrgGrand_Total_NR As Decimal?
    ''' <summary>
    ''' Marked NonSerialized, so it is Nothing after binary deserialization, and CancelEdit then
    ''' cannot remove a new object from its list.
    ''' </summary>
    <NonSerialized()> Friend m_ParentList As V_InvoiceLocBalanceCollection

#End Region

#Region " Constructors "

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no change notifications fire, and skips LoadNew, which the
    ''' parameterless constructor calls.
    ''' </summary>
    Public Sub New(ByVal nInvoice_ID As Decimal?, ByVal nPymt_Amnt_NR As Decimal?, ByVal nGrand_Total_NR As Decimal?)
        m_Invoice_ID = nInvoice_ID
        m_Pymt_Amnt_NR = nPymt_Amnt_NR
        m_Grand_Total_NR = nGrand_Total_NR
    End Sub

#End Region

#Region " BaseBizDataObject Overrides "

    Public Property ParentList() As V_InvoiceLocBalanceCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_InvoiceLocBalanceCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the live values into the Org fields, then lets the base class run its own accept
    ''' step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgPymt_Amnt_NR = m_Pymt_Amnt_NR
        m_OrgGrand_Total_NR = m_Grand_Total_NR
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot; a second BeginEdit before CancelEdit
    ''' keeps the earlier values, so a cancel returns to the state before editing started.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldInvoice_ID = m_Invoice_ID
            m_OldPymt_Amnt_NR = m_Pymt_Amnt_NR
            m_OldGrand_Total_NR = m_Grand_Total_NR
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot by writing fields directly, so no change notifications are raised for
    ''' the rolled-back values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Invoice_ID = m_OldInvoice_ID
            m_Pymt_Amnt_NR = m_OldPymt_Amnt_NR
            m_Grand_Total_NR = m_OldGrand_Total_NR
        End If
        ' A new object is dropped from its parent list on cancel whether or not an edit was open.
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

    Public Property Invoice_ID() As Decimal?
        Get
            If m_Invoice_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Invoice_ID.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Assigns and notifies only on a real change: null to value, value to null, or between
            ' two unequal values. Setting 5 over 5 does nothing; because Decimal equality ignores
            ' scale, setting 5.00 over 5 does nothing either and the stored 5 keeps its scale.
            If (Not Value Is Nothing) And (m_Invoice_ID Is Nothing) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf (Not m_Invoice_ID Is Nothing) And (Value Is Nothing) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Invoice_ID Is Nothing))) AndAlso Not Value.Equals(m_Invoice_ID) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    Public Property Pymt_Amnt_NR() As Decimal?
        Get
            If m_Pymt_Amnt_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Pymt_Amnt_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Pymt_Amnt_NR Is Nothing) Then
                m_Pymt_Amnt_NR = Value
                NotifyPropertyChanged("Pymt_Amnt_NR")
            ElseIf (Not m_Pymt_Amnt_NR Is Nothing) And (Value Is Nothing) Then
                m_Pymt_Amnt_NR = Value
                NotifyPropertyChanged("Pymt_Amnt_NR")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Pymt_Amnt_NR Is Nothing))) AndAlso Not Value.Equals(m_Pymt_Amnt_NR) Then
                m_Pymt_Amnt_NR = Value
                NotifyPropertyChanged("Pymt_Amnt_NR")
            End If
        End Set
    End Property

    Public Property Grand_Total_NR() As Decimal?
        Get
            If m_Grand_Total_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Grand_Total_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Not Value Is Nothing) And (m_Grand_Total_NR Is Nothing) Then
                m_Grand_Total_NR = Value
                NotifyPropertyChanged("Grand_Total_NR")
            ElseIf (Not m_Grand_Total_NR Is Nothing) And (Value Is Nothing) Then
                m_Grand_Total_NR = Value
                NotifyPropertyChanged("Grand_Total_NR")
            ElseIf ((Not (Value Is Nothing)) AndAlso (Not (m_Grand_Total_NR Is Nothing))) AndAlso Not Value.Equals(m_Grand_Total_NR) Then
                m_Grand_Total_NR = Value
                NotifyPropertyChanged("Grand_Total_NR")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalInvoice_ID As Decimal?
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPymt_Amnt_NR As Decimal?
        Get
            Return m_OrgPymt_Amnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalGrand_Total_NR As Decimal?
        Get
            Return m_OrgGrand_Total_NR
        End Get
    End Property

    ''' <summary>
    ''' This row has no key of its own, so PkId gives Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region " LoadFromDto "

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InvoiceLocBalance)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters, so each field that differs from its current value
    ''' raises a notification between StartDataLoad and EndDataLoad. A null dto fails at the DtoGUID
    ''' read, after m_Dto has already been set to Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InvoiceLocBalance, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Invoice_ID = dto.Invoice_ID
        Me.Pymt_Amnt_NR = dto.Pymt_Amnt_NR
        Me.Grand_Total_NR = dto.Grand_Total_NR

        EndDataLoad()
        ' With Accept True the loaded values become the Original values; with False the Org fields
        ' keep whatever they held before the load.
        If (Accept) Then AcceptChanges()

        LoadDataInChildDtos()
    End Sub

#End Region

#Region " GetDto "

    ''' <summary>
    ''' Builds a new DTO on each call, so changes made to a returned DTO do not reach this object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_InvoiceLocBalance
        m_Dto = New PosCommon.dtoV_InvoiceLocBalance
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins: an inserted object's DTO gets IsInserted but not HasChanges, even if it
        ' was edited afterwards.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Invoice_ID = Me.Invoice_ID
        m_Dto.Pymt_Amnt_NR = Me.Pymt_Amnt_NR
        m_Dto.Grand_Total_NR = Me.Grand_Total_NR
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

#Region " GetClone "

    Public Function GetClone() As V_InvoiceLocBalance

        ' The copy is built through the parameterless constructor and the setters, with a fresh
        ' DtoGUID; IsDeleted, the Original values and the parent list are not copied.
        Return New V_InvoiceLocBalance() With _
            {.DtoGUID = Guid.NewGuid, _
            .Invoice_ID = Me.Invoice_ID, _
            .Pymt_Amnt_NR = Me.Pymt_Amnt_NR, _
            .Grand_Total_NR = Me.Grand_Total_NR}

    End Function

#End Region

#Region " Custom Methods "

#End Region


End Class
