' Wraps one account record in a bindable business object that keeps three sets of six fields:
' current values, values saved when an edit begins, and values fixed by AcceptChanges. Data comes
' in through LoadDataFromDto, which sets the public properties between StartDataLoad and
' EndDataLoad and then optionally accepts them. Data goes out through GetDto, which builds a fresh
' DTO flagged as inserted or changed. Property setters raise change notification only when the
' value really differs. Debit, Credit and Entry_DT sit outside all of this and are never loaded,
' exported, cloned or restored.
Imports GalriVik
Imports PosCommon

Public Class V_AccountingObjects
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Held only in memory: GetDto, GetClone, AcceptChanges and CancelEdit all ignore this field
    ''' and _Credit.
    ''' </summary>
    Private _Debit As Decimal = 0
    ''' <summary>
    ''' View ONLY do not save this
    ''' </summary>
    Public Property Debit As Decimal
        Get
            Return _Debit
        End Get
        Set(value As Decimal)
            _Debit = value
        End Set
    End Property
    Private _Credit As Decimal = 0

    Public Property Credit As Decimal
        Get
            Return _Credit
        End Get
        Set(value As Decimal)
            _Credit = value
        End Set

    End Property

    ''' <summary>
    ''' Signed balance with credits positive, so Debit 100 and Credit 30 give -100 + 30 = -70.
    ''' </summary>
    Public ReadOnly Property Total As Decimal
        Get
            Return _Debit * -1 + _Credit
        End Get
    End Property

    Private _Entry_DT As Date

    Public Property Entry_DT As Date
        Get
            Return _Entry_DT
        End Get
        Set(value As Date)
            _Entry_DT = value
        End Set
    End Property


    ''' <summary>
    ''' Only this constructor runs LoadNew; the parameterised constructor below does not.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no change notification fires. The Original properties stay
    ''' Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nAccount_ID As Nullable(Of Decimal), ByVal nAccounting_Dept_ID As Nullable(Of Decimal), ByVal nAccounting_Dept_Name_TX As String, ByVal nLink_TX As String, ByVal nName_TX As String, ByVal nRef_CD As String)


        m_Account_ID = nAccount_ID
        m_Accounting_Dept_ID = nAccounting_Dept_ID
        m_Accounting_Dept_Name_TX = nAccounting_Dept_Name_TX
        m_Link_TX = nLink_TX
        m_Name_TX = nName_TX
        m_Ref_CD = nRef_CD
    End Sub

    ''' <summary>
    ''' CancelEdit uses this to drop a new object from its owning collection when the edit is
    ''' cancelled.
    ''' </summary>
    Friend m_ParentList As V_AccountingObjectsCollection
    Public Property ParentList As V_AccountingObjectsCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_AccountingObjectsCollection)
            m_ParentList = value
        End Set
    End Property


#Region "Accept Changes and Cancel Edit Logic"
    ''' <summary>
    ''' Copies the current values into the Org fields that the Original properties return, so later
    ''' edits are measured against this point before the base class runs its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgAccount_ID = m_Account_ID
        m_OrgAccounting_Dept_ID = m_Accounting_Dept_ID
        m_OrgAccounting_Dept_Name_TX = m_Accounting_Dept_Name_TX
        m_OrgLink_TX = m_Link_TX
        m_OrgName_TX = m_Name_TX
        m_OrgRef_CD = m_Ref_CD

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit of an edit session takes the snapshot. Repeat calls keep the
    ''' earlier values, so CancelEdit rolls back to the state before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then

            m_OldAccount_ID = m_Account_ID
            m_OldAccounting_Dept_ID = m_Accounting_Dept_ID
            m_OldAccounting_Dept_Name_TX = m_Accounting_Dept_Name_TX
            m_OldLink_TX = m_Link_TX
            m_OldName_TX = m_Name_TX
            m_OldRef_CD = m_Ref_CD
        End If

        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot only while an edit is open. After that, a new object held by
    ''' a parent list is removed from it whatever the edit state was.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Account_ID = m_OldAccount_ID
            m_Accounting_Dept_ID = m_OldAccounting_Dept_ID
            m_Accounting_Dept_Name_TX = m_OldAccounting_Dept_Name_TX
            m_Link_TX = m_OldLink_TX
            m_Name_TX = m_OldName_TX
            m_Ref_CD = m_OldRef_CD
        End If

        If m_NewObject And (m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
#End Region

#Region "Data Dot Mapping"
    ''' <summary>
    ''' Holds the last DTO loaded or built; GetDto replaces it on every call.
    ''' </summary>
    Dim m_DtoGUID As Guid
    Dim m_Dto As dtoV_AccountingObjects

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Dim m_Account_ID As Nullable(Of Decimal)
    Dim m_Accounting_Dept_ID As Nullable(Of Decimal)
    Dim m_Accounting_Dept_Name_TX As String
    Dim m_Link_TX As String
    Dim m_Name_TX As String
    Dim m_Ref_CD As String

    Dim m_OldAccount_ID As Nullable(Of Decimal)
    Dim m_OldAccounting_Dept_ID As Nullable(Of Decimal)
    Dim m_OldAccounting_Dept_Name_TX As String
    Dim m_OldLink_TX As String
    Dim m_OldName_TX As String
    Dim m_OldRef_CD As String

    Dim m_OrgAccount_ID As Nullable(Of Decimal)
    Dim m_OrgAccounting_Dept_ID As Nullable(Of Decimal)
    Dim m_OrgAccounting_Dept_Name_TX As String
    Dim m_OrgLink_TX As String
    Dim m_OrgName_TX As String
    Dim m_OrgRef_CD As String

    ''' <summary>
    ''' The getter returns an equal nullable, so callers see Nothing exactly when no value is
    ''' stored.
    ''' </summary>
    Public Property Account_ID As Nullable(Of Decimal)
        Get
            If Not m_Account_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Account_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' The three branches notify on null to value, value to null, or a differing value.
            ' Setting the same value, or Nothing over Nothing, changes nothing and raises no
            ' event.
            If value.HasValue And Not m_Account_ID.HasValue Then
                m_Account_ID = value
                NotifyPropertyChanged("Account_ID")
            ElseIf m_Account_ID.HasValue And Not value.HasValue Then
                m_Account_ID = value
                NotifyPropertyChanged("Account_ID")
            ElseIf value.HasValue AndAlso m_Account_ID.HasValue AndAlso Not value.Value.Equals(m_Account_ID.Value) Then
                m_Account_ID = value
                NotifyPropertyChanged("Account_ID")
            End If
        End Set
    End Property

    Public Property Accounting_Dept_ID As Nullable(Of Decimal)
        Get
            If Not m_Accounting_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Accounting_Dept_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not m_Accounting_Dept_ID.HasValue Then
                m_Accounting_Dept_ID = value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf m_Accounting_Dept_ID.HasValue And Not value.HasValue Then
                m_Accounting_Dept_ID = value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf value.HasValue AndAlso m_Accounting_Dept_ID.HasValue AndAlso Not value.Value.Equals(m_Accounting_Dept_ID.Value) Then
                m_Accounting_Dept_ID = value
                NotifyPropertyChanged("Accounting_Dept_ID")
            End If
        End Set
    End Property

    Public Property Accounting_Dept_Name_TX As String
        Get
            Return m_Accounting_Dept_Name_TX
        End Get
        Set(value As String)
            ' Null and empty count as the same here. Setting "" over Nothing matches no branch, so
            ' the field stays Nothing and nothing is raised. The other text setters below follow
            ' the same rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Dept_Name_TX) Then
                m_Accounting_Dept_Name_TX = value
                NotifyPropertyChanged("Accounting_Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Dept_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Accounting_Dept_Name_TX = value
                NotifyPropertyChanged("Accounting_Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Dept_Name_TX) AndAlso Not value.Equals(m_Accounting_Dept_Name_TX) Then
                m_Accounting_Dept_Name_TX = value
                NotifyPropertyChanged("Accounting_Dept_Name_TX")
            End If
        End Set
    End Property

    Public Property Link_TX As String
        Get
            Return m_Link_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Link_TX) Then
                m_Link_TX = value
                NotifyPropertyChanged("Link_TX")
            ElseIf Not String.IsNullOrEmpty(m_Link_TX) And String.IsNullOrEmpty(value) Then
                m_Link_TX = value
                NotifyPropertyChanged("Link_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Link_TX) AndAlso Not value.Equals(m_Link_TX) Then
                m_Link_TX = value
                NotifyPropertyChanged("Link_TX")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Ref_CD As String
        Get
            Return m_Ref_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_CD) Then
                m_Ref_CD = value
                NotifyPropertyChanged("Ref_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_CD = value
                NotifyPropertyChanged("Ref_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_CD) AndAlso Not value.Equals(m_Ref_CD) Then
                m_Ref_CD = value
                NotifyPropertyChanged("Ref_CD")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original properties return what AcceptChanges last stored, not the BeginEdit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalAccount_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccount_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Dept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Dept_Name_TX() As String
        Get
            Return m_OrgAccounting_Dept_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLink_TX() As String
        Get
            Return m_OrgLink_TX
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_CD() As String
        Get
            Return m_OrgRef_CD
        End Get
    End Property

    ''' <summary>
    ''' Always returns Nothing, so any code keyed on PkId gets no key for this object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the originals.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_AccountingObjects)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Pass Accept as False to keep the loaded values as pending changes against the earlier
    ''' originals. Because the values go through the property setters, only fields that differ from
    ''' what the object already holds raise notification. Child DTOs load last, after any
    ''' acceptance.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_AccountingObjects, ByVal Accept As Boolean)
        Me.StartDataLoad()
        ' The incoming DTO is kept as m_Dto until the next GetDto call replaces it.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Account_ID = dto.Account_ID
        Me.Accounting_Dept_ID = dto.Accounting_Dept_ID
        Me.Accounting_Dept_Name_TX = dto.Accounting_Dept_Name_TX
        Me.Link_TX = dto.Link_TX
        Me.Name_TX = dto.Name_TX
        Me.Ref_CD = dto.Ref_CD

        Me.EndDataLoad()
        If Accept = True Then
            Me.AcceptChanges()
        End If

        LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new DTO from the current property values on every call, so changes made after an
    ''' earlier call are picked up.
    ''' </summary>
    Public Function GetDto() As dtoV_AccountingObjects
        m_Dto = New dtoV_AccountingObjects
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence over HasChanges, so the DTO carries at most one of the two
        ' flags; an unchanged object carries neither.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Account_ID = Me.Account_ID
        m_Dto.Accounting_Dept_ID = Me.Accounting_Dept_ID
        m_Dto.Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX
        m_Dto.Link_TX = Me.Link_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Ref_CD = Me.Ref_CD


        ' Child DTOs are gathered after the scalar fields are copied, into the same m_Dto that is
        ' then returned.
        Call GetChildDtos()
        Return m_Dto

    End Function

#End Region
    ''' <summary>
    ''' Copies the six data fields through the setters onto a newly constructed object and gives it
    ''' a new DtoGUID instead of the source's. IsDeleted, ParentList, Debit, Credit, Entry_DT and
    ''' the Original values are not carried over.
    ''' </summary>
    Public Function GetClone() As V_AccountingObjects

        Dim clone As New V_AccountingObjects

        clone.DtoGUID = Guid.NewGuid
        clone.Account_ID = Me.Account_ID
        clone.Accounting_Dept_ID = Me.Accounting_Dept_ID
        clone.Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX
        clone.Link_TX = Me.Link_TX
        clone.Name_TX = Me.Name_TX
        clone.Ref_CD = Me.Ref_CD


        Return clone

    End Function
End Class
