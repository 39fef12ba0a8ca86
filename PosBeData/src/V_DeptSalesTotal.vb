' Holds one department sales total row (dollars sold, taxable and non-taxable sales, department ID
' and name, sale date, store, register and user IDs) as an editable business object on
' BaseBizDataObject. Every value is kept three times: the current field, an Old copy that
' BeginEdit takes and CancelEdit restores, and an Org copy that AcceptChanges takes and the
' Original properties return. Data enters through LoadDataFromDto, which assigns through the
' setters between StartDataLoad and EndDataLoad and accepts by default, and leaves through GetDto,
' which builds a new dtoV_DeptSalesTotal with an insert or change flag. A setter notifies only
' when the stored value actually changes.
Imports System
Imports PosCommon
Imports GalriVik

Public Class V_DeptSalesTotal
    Inherits BaseBizDataObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Identity shared with the data layer; copied in by LoadDataFromDto, out by GetDto, and
    ''' replaced by a fresh Guid in GetClone.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last loaded or built; each GetDto call replaces it.
    ''' </summary>
    Private m_Dto As dtoV_DeptSalesTotal
    ''' <summary>
    ''' Each triple keeps the current value, the snapshot from BeginEdit (Old) and the snapshot from
    ''' AcceptChanges (Org).
    ''' </summary>
    Private m_Dol_Sold_Nr, m_OldDol_Sold_Nr, m_OrgDol_Sold_Nr As Nullable(Of Decimal)
    Private m_NonTaxableSales, m_OldNonTaxableSales, m_OrgNonTaxableSales As Nullable(Of Decimal)
    Private m_TaxableSales, m_OldTaxableSales, m_OrgTaxableSales As Nullable(Of Decimal)
    Private m_Dept_ID, m_OldDept_ID, m_OrgDept_ID As Nullable(Of Decimal)
    Private m_Dept, m_OldDept, m_OrgDept As String
    Private m_Sale_DT, m_OldSale_DT, m_OrgSale_DT As Nullable(Of Date)
    Private m_Store_ID, m_OldStore_ID, m_OrgStore_ID As Nullable(Of Decimal)
    Private m_Reg_Num_NR, m_OldReg_Num_NR, m_OrgReg_Num_NR As Nullable(Of Decimal)
    Private m_Users_UserID, m_OldUsers_UserID, m_OrgUsers_UserID As Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the owning collection can assign it without the property; CancelEdit reads it to
    ''' remove an unsaved object.
    ''' </summary>
    Friend m_ParentList As V_DeptSalesTotalCollection
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Initialises through LoadNew; the constructor below skips that and writes the fields
    ''' directly.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the current fields directly, raising no notifications and leaving every Original
    ''' property Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nDol_Sold_Nr As Nullable(Of Decimal), _
            ByVal nNonTaxableSales As Nullable(Of Decimal), _
            ByVal nTaxableSales As Nullable(Of Decimal), _
            ByVal nDept_ID As Nullable(Of Decimal), _
            ByVal nDept As String, _
            ByVal nSale_DT As Nullable(Of Date), _
            ByVal nStore_ID As Nullable(Of Decimal), _
            ByVal nReg_Num_NR As Nullable(Of Decimal), _
            ByVal nUsers_UserID As Nullable(Of Decimal))
        m_Dol_Sold_Nr = nDol_Sold_Nr
        m_NonTaxableSales = nNonTaxableSales
        m_TaxableSales = nTaxableSales
        m_Dept_ID = nDept_ID
        m_Dept = nDept
        m_Sale_DT = nSale_DT
        m_Store_ID = nStore_ID
        m_Reg_Num_NR = nReg_Num_NR
        m_Users_UserID = nUsers_UserID
    End Sub

#End Region

#Region " Public Properties "
    Public Property ParentList As V_DeptSalesTotalCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_DeptSalesTotalCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region " Public Methods "
    Public Overrides Sub AcceptChanges()
        ' Copies all nine current values into the Org fields, then lets the base class complete
        ' the accept.
        m_OrgDol_Sold_Nr = m_Dol_Sold_Nr
        m_OrgNonTaxableSales = m_NonTaxableSales
        m_OrgTaxableSales = m_TaxableSales
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept = m_Dept
        m_OrgSale_DT = m_Sale_DT
        m_OrgStore_ID = m_Store_ID
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgUsers_UserID = m_Users_UserID
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open, so repeated BeginEdit calls cannot
        ' overwrite the values CancelEdit must return to.
        If m_Editing = False Then
            m_OldDol_Sold_Nr = m_Dol_Sold_Nr
            m_OldNonTaxableSales = m_NonTaxableSales
            m_OldTaxableSales = m_TaxableSales
            m_OldDept_ID = m_Dept_ID
            m_OldDept = m_Dept
            m_OldSale_DT = m_Sale_DT
            m_OldStore_ID = m_Store_ID
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldUsers_UserID = m_Users_UserID
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Writes the snapshot back into the fields without the setters, so bound listeners get no
        ' PropertyChanged for the rollback.
        If m_Editing Then
            m_Dol_Sold_Nr = m_OldDol_Sold_Nr
            m_NonTaxableSales = m_OldNonTaxableSales
            m_TaxableSales = m_OldTaxableSales
            m_Dept_ID = m_OldDept_ID
            m_Dept = m_OldDept
            m_Sale_DT = m_OldSale_DT
            m_Store_ID = m_OldStore_ID
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Users_UserID = m_OldUsers_UserID
        End If
        ' An unsaved object is also taken out of its parent collection when it has one, whether or
        ' not an edit was open.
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

    Public Property Dol_Sold_Nr As Nullable(Of Decimal)
        Get
            ' Nothing when empty, otherwise the stored number, which converts back to a Nullable
            ' on return.
            If m_Dol_Sold_Nr Is Nothing Then
                Return Nothing
            Else
                Return m_Dol_Sold_Nr.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Stores and notifies in exactly three cases: empty to set, set to empty, or set to a
            ' different value. Assigning Nothing over Nothing, or 40 over 40, matches none and is
            ' ignored.
            If Value.HasValue And Not m_Dol_Sold_Nr.HasValue Then
                'First Value  
                m_Dol_Sold_Nr = Value
                NotifyPropertyChanged("Dol_Sold_Nr")
            ElseIf m_Dol_Sold_Nr.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Dol_Sold_Nr = Value
                NotifyPropertyChanged("Dol_Sold_Nr")
            ElseIf Value.HasValue AndAlso m_Dol_Sold_Nr.HasValue AndAlso Not Value.Equals(m_Dol_Sold_Nr) Then
                '3rd Changed Value 
                m_Dol_Sold_Nr = Value
                NotifyPropertyChanged("Dol_Sold_Nr")
            End If
        End Set
    End Property

    Public Property NonTaxableSales As Nullable(Of Decimal)
        Get
            If m_NonTaxableSales Is Nothing Then
                Return Nothing
            Else
                Return m_NonTaxableSales.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Decimal equality compares numeric value, so changing 12.50 to 12.5 leaves the field
            ' as it was and raises no notification.
            If Value.HasValue And Not m_NonTaxableSales.HasValue Then
                'First Value  
                m_NonTaxableSales = Value
                NotifyPropertyChanged("NonTaxableSales")
            ElseIf m_NonTaxableSales.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_NonTaxableSales = Value
                NotifyPropertyChanged("NonTaxableSales")
            ElseIf Value.HasValue AndAlso m_NonTaxableSales.HasValue AndAlso Not Value.Equals(m_NonTaxableSales) Then
                '3rd Changed Value 
                m_NonTaxableSales = Value
                NotifyPropertyChanged("NonTaxableSales")
            End If
        End Set
    End Property

    Public Property TaxableSales As Nullable(Of Decimal)
        Get
            If m_TaxableSales Is Nothing Then
                Return Nothing
            Else
                Return m_TaxableSales.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Going from 80 to Nothing hits the second case, so the field is cleared and listeners
            ' are told.
            If Value.HasValue And Not m_TaxableSales.HasValue Then
                'First Value  
                m_TaxableSales = Value
                NotifyPropertyChanged("TaxableSales")
            ElseIf m_TaxableSales.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_TaxableSales = Value
                NotifyPropertyChanged("TaxableSales")
            ElseIf Value.HasValue AndAlso m_TaxableSales.HasValue AndAlso Not Value.Equals(m_TaxableSales) Then
                '3rd Changed Value 
                m_TaxableSales = Value
                NotifyPropertyChanged("TaxableSales")
            End If
        End Set
    End Property

    Public Property Dept_ID As Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Setting 3 over Nothing is the first case; setting 4 over 3 is the third; both store
            ' and notify.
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

    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(ByVal Value As String)
            ' Empty means Nothing or "" here, so swapping one for the other is not a change: ""
            ' assigned over Nothing leaves Nothing in place. The third case compares
            ' case-sensitively, so changing only letter case counts as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept) Then
                'First Value  
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(Value) Then
                '2nd Nulled Value
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not Value.Equals(m_Dept) Then
                '3rd Changed Value 
                m_Dept = Value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property

    Public Property Sale_DT As Nullable(Of Date)
        Get
            If m_Sale_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Equals compares the full date and time, so the same day with a different time of day
            ' counts as a change.
            If Value.HasValue And Not m_Sale_DT.HasValue Then
                'First Value  
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            ElseIf Value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not Value.Equals(m_Sale_DT) Then
                '3rd Changed Value 
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property

    Public Property Store_ID As Nullable(Of Decimal)
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Same three-case rule: a repeated identical value raises nothing, while clearing a
            ' set store ID does notify.
            If Value.HasValue And Not m_Store_ID.HasValue Then
                'First Value  
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                '3rd Changed Value 
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property Reg_Num_NR As Nullable(Of Decimal)
        Get
            If m_Reg_Num_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Reg_Num_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Assigning 2 over Nothing stores and notifies; assigning 2 again is ignored.
            If Value.HasValue And Not m_Reg_Num_NR.HasValue Then
                'First Value  
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not Value.Equals(m_Reg_Num_NR) Then
                '3rd Changed Value 
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property

    Public Property Users_UserID As Nullable(Of Decimal)
        Get
            If m_Users_UserID Is Nothing Then
                Return Nothing
            Else
                Return m_Users_UserID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Follows the same rule as the other nullable numbers; only a real change reaches
            ' NotifyPropertyChanged.
            If Value.HasValue And Not m_Users_UserID.HasValue Then
                'First Value  
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf m_Users_UserID.HasValue And Not Value.HasValue Then
                '2nd Nulled Value
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            ElseIf Value.HasValue AndAlso m_Users_UserID.HasValue AndAlso Not Value.Equals(m_Users_UserID) Then
                '3rd Changed Value 
                m_Users_UserID = Value
                NotifyPropertyChanged("Users_UserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Value as of the last AcceptChanges, or Nothing if accept has never run; compare it with
    ''' Dol_Sold_Nr to see whether the value is pending.
    ''' </summary>
    Public ReadOnly Property OriginalDol_Sold_Nr() As Nullable(Of Decimal)
        Get
            Return m_OrgDol_Sold_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalNonTaxableSales() As Nullable(Of Decimal)
        Get
            Return m_OrgNonTaxableSales
        End Get
    End Property

    Public ReadOnly Property OriginalTaxableSales() As Nullable(Of Decimal)
        Get
            Return m_OrgTaxableSales
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DT() As Nullable(Of Date)
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalUsers_UserID() As Nullable(Of Decimal)
        Get
            Return m_OrgUsers_UserID
        End Get
    End Property

    ''' <summary>
    ''' The row has no primary key, so the base class receives Nothing for every instance.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region " Public Methods to support passing elements to and from Data Layer "
    Public Sub LoadDataFromDto(ByVal dto As dtoV_DeptSalesTotal)
        ' Loads and accepts at once, so the Original properties match the dto afterwards.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_DeptSalesTotal, ByVal Accept As Boolean)
        ' Field assignments go through the setters, so the change rules above apply and a Nothing
        ' in the dto clears a value already set on this object.
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Dol_Sold_Nr = dto.Dol_Sold_Nr
        Me.NonTaxableSales = dto.NonTaxableSales
        Me.TaxableSales = dto.TaxableSales
        Me.Dept_ID = dto.Dept_ID
        Me.Dept = dto.Dept
        Me.Sale_DT = dto.Sale_DT
        Me.Store_ID = dto.Store_ID
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.Users_UserID = dto.Users_UserID
        Me.EndDataLoad()
        ' With Accept False the loaded values remain pending changes measured against the earlier
        ' Original values.
        If Accept Then Me.AcceptChanges()
        ' Child dtos are loaded last, after the parent fields and the optional accept step.
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_DeptSalesTotal
        ' A new dto on every call, so a dto returned earlier is no longer the one held here.
        m_Dto = New dtoV_DeptSalesTotal
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes priority: an inserted object sets only IsInserted, an existing object with
        ' changes sets only HasChanges, and an unchanged one sets neither.
        If Me.IsInserted Then m_Dto.IsInserted = True Else If Me.HasChanges Then m_Dto.HasChanges = True
        m_Dto.Dol_Sold_Nr = Me.Dol_Sold_Nr
        m_Dto.NonTaxableSales = Me.NonTaxableSales
        m_Dto.TaxableSales = Me.TaxableSales
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept = Me.Dept
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.Users_UserID = Me.Users_UserID
        ' Runs once all nine values and the flags are already on the new dto.
        Me.GetChildDtos()
        Return m_Dto
    End Function
#End Region

#Region " Methods used to with UI only "
    Public Function GetClone() As V_DeptSalesTotal
        ' Made with the parameterless constructor and filled through the setters, so each
        ' non-empty value raises a notification on the clone; the delete flag, ParentList and
        ' Original values are not carried over.
        Dim Cloned As New V_DeptSalesTotal
        ' cloned item will not be deleted or marked dirty so its dto fields will not be cloned
        Cloned.DtoGUID = Guid.NewGuid
        Cloned.Dol_Sold_Nr = Me.Dol_Sold_Nr
        Cloned.NonTaxableSales = Me.NonTaxableSales
        Cloned.TaxableSales = Me.TaxableSales
        Cloned.Dept_ID = Me.Dept_ID
        Cloned.Dept = Me.Dept
        Cloned.Sale_DT = Me.Sale_DT
        Cloned.Store_ID = Me.Store_ID
        Cloned.Reg_Num_NR = Me.Reg_Num_NR
        Cloned.Users_UserID = Me.Users_UserID
        Return Cloned
    End Function

#End Region

End Class
