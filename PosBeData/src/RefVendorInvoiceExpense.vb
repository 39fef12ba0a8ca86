' Holds one vendor-invoice-expense reference row as an editable object that keeps each field three
' times: the live value, a BeginEdit snapshot that CancelEdit restores, and an accepted copy that
' AcceptChanges sets and the Original properties return. LoadDataFromDto fills the live values
' through the setters, so only real changes raise NotifyPropertyChanged, and by default it then
' accepts them as the baseline. GetDto copies the live values into a newly built dto and marks it
' as inserted or changed. Cancelling the edit of a never-saved object removes it from the
' collection held in ParentList.
Imports GalriVik


Public Class RefVendorInvoiceExpense
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied to and from the dto by LoadDataFromDto and GetDto; GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Replaced on every GetDto call, and set to the incoming dto by LoadDataFromDto.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefVendorInvoiceExpense
    ''' <summary>
    ''' Live values, reached through the public properties; the expense code doubles as the key that
    ''' PkId returns.
    ''' </summary>
    Private m_Ref_Vendor_Invoice_Expense_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Account_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot filled only by the first BeginEdit of an edit and written back by CancelEdit.
    ''' </summary>
    Private m_OldRef_Vendor_Invoice_Expense_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Account_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Baseline copy that only AcceptChanges writes; the Original properties return these so
    ''' callers can compare them with the live values.
    ''' </summary>
    Private m_OrgRef_Vendor_Invoice_Expense_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Account_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the owning collection can assign it; CancelEdit removes a new object from this
    ''' list.
    ''' </summary>
    Friend m_ParentList As RefVendorInvoiceExpenseCollection


    Public Sub New()
        MyBase.New()
        ' The base LoadNew runs only on this path, not in the constructor that takes every field.
        LoadNew()
    End Sub

    Public Sub New( _
        ByVal nRef_Vendor_Invoice_Expense_CD As String, _
        ByVal nName_TX As String, _
        ByVal nCreat_DT As System.Nullable(Of DateTime), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As System.Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nAccounting_Account_ID As System.Nullable(Of Decimal) _
        )
        MyBase.New()
        ' Direct field assignment skips the setters, so nothing is notified, and the Old and Org
        ' copies stay empty until BeginEdit or AcceptChanges.
        m_Ref_Vendor_Invoice_Expense_CD = nRef_Vendor_Invoice_Expense_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Account_ID = nAccounting_Account_ID
    End Sub


    Public Property ParentList() As RefVendorInvoiceExpenseCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As RefVendorInvoiceExpenseCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The base AcceptChanges runs after each Org field has taken its live value, so every Original
    ''' property then matches its live property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Vendor_Invoice_Expense_CD = m_Ref_Vendor_Invoice_Expense_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Account_ID = m_Accounting_Account_ID

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is skipped while an edit is already open, so repeated BeginEdit calls keep
        ' the values from before the first one.
        If Not Me.m_Editing Then
            m_OldRef_Vendor_Invoice_Expense_CD = m_Ref_Vendor_Invoice_Expense_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAccounting_Account_ID = m_Accounting_Account_ID
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()

        ' A rollback happens only during an edit. The parent-list removal below checks m_NewObject
        ' only, so it also runs when CancelEdit is called with no edit open.
        If Me.m_Editing Then
            m_Ref_Vendor_Invoice_Expense_CD = m_OldRef_Vendor_Invoice_Expense_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Accounting_Account_ID = m_OldAccounting_Account_ID
        End If
        If Me.m_NewObject Then
            If Not Me.m_ParentList Is Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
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

    Public Property Ref_Vendor_Invoice_Expense_CD() As String
        Get
            Return m_Ref_Vendor_Invoice_Expense_CD
        End Get
        Set(ByVal Value As String)
            ' Null and "" are treated alike. Only empty to filled, filled to empty, or a change
            ' between two different non-empty strings stores the value and notifies. For example,
            ' Nothing to "" is ignored and "X" to "" is stored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Vendor_Invoice_Expense_CD) Then
                m_Ref_Vendor_Invoice_Expense_CD = Value
                NotifyPropertyChanged("Ref_Vendor_Invoice_Expense_CD")

            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Vendor_Invoice_Expense_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Vendor_Invoice_Expense_CD = Value
                NotifyPropertyChanged("Ref_Vendor_Invoice_Expense_CD")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Vendor_Invoice_Expense_CD) AndAlso Not Value.Equals(Me.m_Ref_Vendor_Invoice_Expense_CD) Then
                m_Ref_Vendor_Invoice_Expense_CD = Value
                NotifyPropertyChanged("Ref_Vendor_Invoice_Expense_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same three-case change test; assigning an identical name raises no notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not Value.Equals(Me.m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            ' Returns Nothing when unset, otherwise a new Nullable carrying the same DateTime.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Set to clear, clear to set, and one date to a different date each store and notify.
            ' Two equal dates, or Nothing over Nothing, match no branch.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")

            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")

            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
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
            ' Creat_BY follows the shared empty-versus-filled rule for strings.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Mod_DT follows the same three branches as Creat_DT.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")

            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")

            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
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
            ' No check on which letters Activ_YN holds; only the empty-versus-filled change test
            ' applies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Accounting_Account_ID.HasValue Then
                Return Nothing
            Else
                ' A set value comes back as a new Nullable holding the same Decimal.
                Return New System.Nullable(Of Decimal)(m_Accounting_Account_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Example: Nothing to 7 stores and notifies, 7 to 7 is ignored, and 7 to Nothing
            ' clears and notifies.
            If Value.HasValue And Not m_Accounting_Account_ID.HasValue Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")

            ElseIf m_Accounting_Account_ID.HasValue And Not Value.HasValue Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")

            ElseIf Value.HasValue AndAlso m_Accounting_Account_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Account_ID) Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Stays Nothing on an object made with the field constructor until AcceptChanges runs.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Vendor_Invoice_Expense_CD() As String
        Get
            Return m_OrgRef_Vendor_Invoice_Expense_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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

    Public ReadOnly Property OriginalAccounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Account_ID
        End Get
    End Property

    ''' <summary>
    ''' The expense code is the key reported to the base class, so clearing that property also
    ''' clears PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Vendor_Invoice_Expense_CD
        End Get
    End Property
    ''' <summary>
    ''' Load data from an dtoRefVendorInvoiceExpense business object.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefVendorInvoiceExpense)
        ' Accept defaults to True, making the loaded values the accepted baseline.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefVendorInvoiceExpense, ByVal Accept As Boolean)

        Me.StartDataLoad()

        Me.m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Each value passes through its setter, so a dto value equal to the live one, or "" where
        ' the live value is Nothing, changes nothing and raises no event.
        Me.Ref_Vendor_Invoice_Expense_CD = dto.Ref_Vendor_Invoice_Expense_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Accounting_Account_ID = dto.Accounting_Account_ID

        Me.EndDataLoad()
        ' With Accept False, the Original properties still hold the values from the previous
        ' AcceptChanges.
        If Accept Then
            AcceptChanges()
        End If
        ' Called whether or not the load was accepted, and always after AcceptChanges when it
        ' runs.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Return RefVendorInvoiceExpense as a typed data object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefVendorInvoiceExpense

        ' A fresh dto per call; a dto returned earlier is not updated by later calls.
        m_Dto = New PosCommon.dtoRefVendorInvoiceExpense()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object is flagged IsInserted only. HasChanges is set only for objects that
        ' are not inserted and have changes.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If

        End If

        m_Dto.Ref_Vendor_Invoice_Expense_CD = Me.Ref_Vendor_Invoice_Expense_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Accounting_Account_ID = Me.Accounting_Account_ID

        ' Child dtos are collected once the scalar fields are copied, before the dto is returned.
        GetChildDtos()
        Return m_Dto

    End Function

    Public Function GetClone() As RefVendorInvoiceExpense
        ' Made through the default constructor, so LoadNew runs, and each value is copied through
        ' its setter. DtoGUID, IsDeleted, ParentList and the Old and Org copies are not carried
        ' over from this object.
        Dim clone As New RefVendorInvoiceExpense()
        clone.Ref_Vendor_Invoice_Expense_CD = Me.Ref_Vendor_Invoice_Expense_CD
        clone.Name_TX = Me.Name_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN
        clone.Accounting_Account_ID = Me.Accounting_Account_ID

        Return clone
    End Function

End Class
