' Holds one row of a sales-tax breakdown report (tax number, tax name, store id, sale date) as an
' editable business object that keeps three copies of each field: the current value, a snapshot
' taken by BeginEdit for CancelEdit to restore, and the values fixed by the last AcceptChanges.
' Data comes in through LoadDataFromDto, which runs the property setters between StartDataLoad and
' EndDataLoad and may then accept them. Data goes out through GetDto, which builds a fresh dto
' carrying the insert or change flag. Setters raise a property-changed notification only when the
' stored value actually differs.
Option Explicit On
Option Strict On
Imports GalriVik

Public Class V_SalesTaxBreakdownReport
    Inherits BaseBizDataObject

#Region "Class Variables (State)"
    Private m_DtoGUID As Guid
    Private m_Dto As PosCommon.dtoV_SalesTaxBreakdownReport
    Private m_Tax_Nr As Decimal?
    Private m_Tax_Name_TX As String
    Private m_Store_ID As Decimal?
    Private m_Sale_DT As Date?
    ''' <summary>
    ''' Snapshot written by BeginEdit and written back by CancelEdit.
    ''' </summary>
    Private m_OldTax_Nr As Decimal?
    Private m_OldTax_Name_TX As String
    Private m_OldStore_ID As Decimal?
    Private m_OldSale_DT As Date?
    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties.
    ''' </summary>
    Private m_OrgTax_Nr As Decimal?
    Private m_OrgTax_Name_TX As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgSale_DT As Date?
#End Region
#Region "Undo and Parent config"
    'parent
    Friend m_ParentList As V_SalesTaxBreakdownReportCollection
#End Region

#Region "Class Constructors"
    ''' <summary> Create a new object instance. </summary>
    ''' <remarks> Fields are defaulted here. </remarks>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly and skips LoadNew, so no change notifications fire and the
    ''' Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nTax_Nr As Decimal?, ByVal nTax_Name_TX As String, ByVal nStore_ID As Decimal?, ByVal nSale_DT As Date?)
        m_Tax_Nr = nTax_Nr
        m_Tax_Name_TX = nTax_Name_TX
        m_Store_ID = nStore_ID
        m_Sale_DT = nSale_DT
    End Sub
#End Region

#Region "Class Methods"
    Public Property ParentList() As V_SalesTaxBreakdownReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_SalesTaxBreakdownReportCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' The Org fields are copied before the base call, so the Original properties match the current
    ''' values from this point on.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'set the original values to the new current value
        m_OrgTax_Nr = m_Tax_Nr
        m_OrgTax_Name_TX = m_Tax_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgSale_DT = m_Sale_DT

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first call while not editing, so repeated BeginEdit
        ' calls keep the earliest state for CancelEdit to restore.
        If Not m_Editing Then
            m_OldTax_Nr = m_Tax_Nr
            m_OldTax_Name_TX = m_Tax_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldSale_DT = m_Sale_DT

        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        'reset original values
        If m_Editing Then
            m_Tax_Nr = m_OldTax_Nr
            m_Tax_Name_TX = m_OldTax_Name_TX
            m_Store_ID = m_OldStore_ID
            m_Sale_DT = m_OldSale_DT

        End If
        ' Runs even when no edit is active, so cancelling a new object that has a parent list
        ' always takes it out of that list.
        If m_NewObject And Me.m_ParentList IsNot Nothing Then
            'remove new object from the list when cancel is called on a new object
            Me.m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
#End Region

#Region "Public Properties"
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Tax_Nr() As Decimal?
        Get
            If m_Tax_Nr Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Tax_Nr, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' There are three change cases: Nothing to a value, a value to Nothing, and one value
            ' to a different one. Example: if the current value is 5, setting 5 leaves it
            ' untouched with no notification, while setting 7 stores it and notifies. Setting
            ' Nothing over Nothing also does nothing.
            If (Value.HasValue And m_Tax_Nr Is Nothing) Then
                'value has changed
                m_Tax_Nr = Value
                MyBase.NotifyPropertyChanged("Tax_Nr")
            ElseIf (m_Tax_Nr.HasValue And Value Is Nothing) Then
                'value has changed
                m_Tax_Nr = Value
                MyBase.NotifyPropertyChanged("Tax_Nr")
            ElseIf (Value.HasValue AndAlso m_Tax_Nr.HasValue AndAlso Not Value.Equals(m_Tax_Nr)) Then
                'value has changed
                m_Tax_Nr = Value
                MyBase.NotifyPropertyChanged("Tax_Nr")
            End If
        End Set
    End Property
    Public Property Tax_Name_TX() As String
        Get
            Return m_Tax_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as equal here. Setting "" when the field is
            ' Nothing, or Nothing when it is "", matches no branch, so the stored value stays as
            ' it was. The final comparison is case-sensitive, so "VAT" to "vat" counts as a
            ' change.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_Name_TX)) Then
                'value has changed
                m_Tax_Name_TX = Value
                MyBase.NotifyPropertyChanged("Tax_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Tax_Name_TX) And String.IsNullOrEmpty(Value)) Then
                'value has changed
                m_Tax_Name_TX = Value
                MyBase.NotifyPropertyChanged("Tax_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_Name_TX) AndAlso Not Value.Equals(m_Tax_Name_TX)) Then
                'value has changed
                m_Tax_Name_TX = Value
                MyBase.NotifyPropertyChanged("Tax_Name_TX")
            End If
        End Set
    End Property
    Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Store_ID, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If (Value.HasValue And m_Store_ID Is Nothing) Then
                'value has changed
                m_Store_ID = Value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And Value Is Nothing) Then
                'value has changed
                m_Store_ID = Value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf (Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID)) Then
                'value has changed
                m_Store_ID = Value
                MyBase.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Public Property Sale_DT() As Date?
        Get
            If m_Sale_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Sale_DT, Date?)
            End If
        End Get
        Set(ByVal Value As Date?)
            ' Equals compares the full date and time, so the same day with a different time still
            ' counts as a change.
            If (Value.HasValue And m_Sale_DT Is Nothing) Then
                'value has changed
                m_Sale_DT = Value
                MyBase.NotifyPropertyChanged("Sale_DT")
            ElseIf (m_Sale_DT.HasValue And Value Is Nothing) Then
                'value has changed
                m_Sale_DT = Value
                MyBase.NotifyPropertyChanged("Sale_DT")
            ElseIf (Value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not Value.Equals(m_Sale_DT)) Then
                'value has changed
                m_Sale_DT = Value
                MyBase.NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    Public ReadOnly Property OriginalTax_Nr() As Decimal?
        Get
            Return m_OrgTax_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalTax_Name_TX() As String
        Get
            Return m_OrgTax_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DT() As Date?
        Get
            Return m_OrgSale_DT
        End Get
    End Property
    ''' <summary>
    ''' No primary key is exposed for this row type; callers get Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region "Dto Support"
    ''' <summary>Populate this business object with data from the dto object.</summary>
    ''' <param name="dto"></param>
    ''' <remarks></remarks>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SalesTaxBreakdownReport)
        ' The single-argument form always accepts the loaded values, so they become the Original
        ' values.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' With Accept False the loaded values stay as pending changes, and the Original properties
    ''' keep whatever was accepted earlier. The dto must not be Nothing, since its members are read
    ''' right after StartDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SalesTaxBreakdownReport, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Assigning through the properties rather than the fields runs the same change checks as a
        ' normal edit.
        Tax_Nr = dto.Tax_Nr
        Tax_Name_TX = dto.Tax_Name_TX
        Store_ID = dto.Store_ID
        Sale_DT = dto.Sale_DT


        EndDataLoad()
        If Accept Then AcceptChanges()
        'Load the DTOs held by this DTO into the Bo's held by this BO, each with the same 'load options'.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Each call replaces m_Dto with a new instance, so any dto returned earlier is no longer held
    ''' by this object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_SalesTaxBreakdownReport
        m_Dto = New PosCommon.dtoV_SalesTaxBreakdownReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        'apply the dto state
        If IsInserted Then
            'if it is a new item being saved, then no need to do updates 
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' IsInserted takes precedence, so a new object is sent with only the insert flag set,
            ' even if it also has changes.
            m_Dto.HasChanges = True
        End If

        m_Dto.Tax_Nr = Me.Tax_Nr
        m_Dto.Tax_Name_TX = Me.Tax_Name_TX
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Sale_DT = Me.Sale_DT

        'Get the DTOs for the child BOs that should be 'held' within this BO's DTO.
        GetChildDtos()
        Return m_Dto

    End Function
#End Region

    ''' <summary>
    ''' The clone starts from the parameterless constructor and gets a new GUID, so it is a separate
    ''' item. Only the four data values are copied; the parent list, deleted flag and Original
    ''' values are not.
    ''' </summary>
    Public Function GetClone() As V_SalesTaxBreakdownReport
        'this function assumes no complex cascading clone is required, just a simple object 
        Dim clone As New V_SalesTaxBreakdownReport
        clone.DtoGUID = System.Guid.NewGuid
        clone.Tax_Nr = Me.Tax_Nr
        clone.Tax_Name_TX = Me.Tax_Name_TX
        clone.Store_ID = Me.Store_ID
        clone.Sale_DT = Me.Sale_DT
        Return clone
    End Function
End Class
