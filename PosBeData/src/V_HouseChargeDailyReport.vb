' Holds one row of a house-charge daily report: payment name, amount, pay date, reference code,
' store, register and user. Each field is kept three times: the current value, an edit snapshot
' that BeginEdit takes and CancelEdit restores, and an accepted baseline that AcceptChanges sets
' and the Original properties expose. LoadDataFromDto fills the object from a transfer object
' through the property setters, between StartDataLoad and EndDataLoad, and by default accepts the
' result. GetDto goes the other way, building a fresh transfer object that carries insert and
' change flags. Setters raise a change notification only when the value really differs.
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Public Class V_HouseChargeDailyReport
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Copied from the dto in LoadDataFromDto and written into every dto that GetDto builds;
    ''' GetClone gives the copy a new Guid instead.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds either the last dto loaded or the one GetDto most recently built; each of those calls
    ''' replaces it.
    ''' </summary>
    Private m_Dto As dtoV_HouseChargeDailyReport

    Private m_Payment_Name_TX As String

    Private m_Amount_NR As Nullable(Of Decimal)

    Private m_Pay_DT As Nullable(Of DateTime)

    Private m_Ref_Sale_Pay_CD As String

    Private m_Store_ID As Nullable(Of Decimal)

    Private m_Reg_Num_NR As Nullable(Of Decimal)

    Private m_Users_UserID As Nullable(Of Decimal)


    ''' <summary>
    ''' Edit snapshot, filled only by the first BeginEdit of an edit session; it stays Nothing until
    ''' BeginEdit has run.
    ''' </summary>
    Private m_OldPayment_Name_TX As String

    Private m_OldAmount_NR As Nullable(Of Decimal)

    Private m_OldPay_DT As Nullable(Of DateTime)

    Private m_OldRef_Sale_Pay_CD As String

    Private m_OldStore_ID As Nullable(Of Decimal)

    Private m_OldReg_Num_NR As Nullable(Of Decimal)

    Private m_OldUsers_UserID As Nullable(Of Decimal)


    ''' <summary>
    ''' Accepted baseline, copied from the current values in AcceptChanges and read only through the
    ''' Original properties.
    ''' </summary>
    Private m_OrgPayment_Name_TX As String

    Private m_OrgAmount_NR As Nullable(Of Decimal)

    Private m_OrgPay_DT As Nullable(Of DateTime)

    Private m_OrgRef_Sale_Pay_CD As String

    Private m_OrgStore_ID As Nullable(Of Decimal)

    Private m_OrgReg_Num_NR As Nullable(Of Decimal)

    Private m_OrgUsers_UserID As Nullable(Of Decimal)


    ''' <summary>
    ''' Friend, so the collection can set it without the property; CancelEdit uses it to detach a
    ''' new row.
    ''' </summary>
    Friend m_ParentList As V_HouseChargeDailyReportCollection

    'Constructors


    Public Sub New()
        ' Only this constructor calls LoadNew; the field-taking constructor below does not.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, so no change notifications
    ''' fire, and the Old and Org copies stay Nothing until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New( _
        ByVal nPayment_Name_TX As String, _
        ByVal nAmount_NR As Nullable(Of Decimal), _
        ByVal nPay_DT As Nullable(Of DateTime), _
        ByVal nRef_Sale_Pay_CD As String, _
        ByVal nStore_ID As Nullable(Of Decimal), _
        ByVal nReg_Num_NR As Nullable(Of Decimal), _
        ByVal nUsers_UserID As Nullable(Of Decimal))


        m_Payment_Name_TX = nPayment_Name_TX

        m_Amount_NR = nAmount_NR

        m_Pay_DT = nPay_DT

        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD

        m_Store_ID = nStore_ID

        m_Reg_Num_NR = nReg_Num_NR

        m_Users_UserID = nUsers_UserID

    End Sub

    Public Property ParentList() As V_HouseChargeDailyReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_HouseChargeDailyReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The baseline is copied before the base call, so the Original properties already match the
    ''' current values when the base class finishes accepting.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgPayment_Name_TX = m_Payment_Name_TX

        m_OrgAmount_NR = m_Amount_NR

        m_OrgPay_DT = m_Pay_DT

        m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD

        m_OrgStore_ID = m_Store_ID

        m_OrgReg_Num_NR = m_Reg_Num_NR

        m_OrgUsers_UserID = m_Users_UserID

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The m_Editing guard keeps the first snapshot across nested calls. For example, Amount 5,
    ''' BeginEdit, set 7, BeginEdit again, then CancelEdit restores 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then

            m_OldPayment_Name_TX = m_Payment_Name_TX

            m_OldAmount_NR = m_Amount_NR

            m_OldPay_DT = m_Pay_DT

            m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD

            m_OldStore_ID = m_Store_ID

            m_OldReg_Num_NR = m_Reg_Num_NR

            m_OldUsers_UserID = m_Users_UserID

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields directly, so no change notifications fire for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then

            m_Payment_Name_TX = m_OldPayment_Name_TX

            m_Amount_NR = m_OldAmount_NR

            m_Pay_DT = m_OldPay_DT

            m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD

            m_Store_ID = m_OldStore_ID

            m_Reg_Num_NR = m_OldReg_Num_NR

            m_Users_UserID = m_OldUsers_UserID

        End If

        ' This check runs whether or not an edit was open, so CancelEdit on a new row always
        ' removes it from ParentList when one is set.
        If m_NewObject = True Then

            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If


        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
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


    Public Property Payment_Name_TX() As String
        Get
            Return m_Payment_Name_TX
        End Get
        Set(ByVal value As String)
            ' Nothing and "" count as the same empty value, so switching between them leaves the
            ' field unchanged and raises nothing. For example, a stored Nothing followed by
            ' setting "" matches no branch. Non-empty values are compared with String.Equals,
            ' which is ordinal and case-sensitive, so "Cash" to "cash" counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Payment_Name_TX) Then
                m_Payment_Name_TX = value
                NotifyPropertyChanged("Payment_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Payment_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Payment_Name_TX = value
                NotifyPropertyChanged("Payment_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Payment_Name_TX) AndAlso Not value.Equals(m_Payment_Name_TX) Then
                m_Payment_Name_TX = value
                NotifyPropertyChanged("Payment_Name_TX")
            End If
        End Set
    End Property

    Public Property Amount_NR() As Nullable(Of Decimal)
        Get
            ' Returns Nothing when empty, otherwise a new Nullable holding the same value, which
            ' is the same result as returning the field.
            If Not m_Amount_NR.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Amount_NR.Value)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Three branches cover empty to value, value to empty, and value to a different value;
            ' Nothing to Nothing and equal values fall through silently. Decimal equality ignores
            ' scale, so setting 5.00 over a stored 5.0 keeps 5.0 and raises no notification.
            If value.HasValue And Not m_Amount_NR.HasValue Then
                m_Amount_NR = value
                NotifyPropertyChanged("Amount_NR")
            ElseIf m_Amount_NR.HasValue And Not value.HasValue Then
                m_Amount_NR = value
                NotifyPropertyChanged("Amount_NR")
            ElseIf value.HasValue AndAlso m_Amount_NR.HasValue AndAlso Not value.Equals(m_Amount_NR) Then
                m_Amount_NR = value
                NotifyPropertyChanged("Amount_NR")
            End If
        End Set
    End Property

    Public Property Pay_DT() As Nullable(Of DateTime)
        Get
            If Not m_Pay_DT.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of DateTime)(m_Pay_DT.Value)
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Same three-branch rule. DateTime equality compares ticks only, so a value that
            ' differs only in Kind is not stored.
            If value.HasValue And Not m_Pay_DT.HasValue Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf m_Pay_DT.HasValue And Not value.HasValue Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            ElseIf value.HasValue AndAlso m_Pay_DT.HasValue AndAlso Not value.Equals(m_Pay_DT) Then
                m_Pay_DT = value
                NotifyPropertyChanged("Pay_DT")
            End If
        End Set
    End Property

    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal value As String)
            ' Same empty-string and ordinal comparison rules as Payment_Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not value.Equals(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-branch null and equality rule as Amount_NR, including the scale-insensitive
    ''' decimal comparison.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Store_ID.Value)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Num_NR.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Reg_Num_NR.Value)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Reg_Num_NR.HasValue Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR.HasValue And Not value.HasValue Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property

    Public Property Users_UserID() As Nullable(Of Decimal)
        Get
            If Not m_Users_UserID.HasValue Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(m_Users_UserID.Value)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Users_UserID.HasValue Then
                m_Users_UserID = value
                NotifyPropertyChanged("Users_UserID")
            ElseIf m_Users_UserID.HasValue And Not value.HasValue Then
                m_Users_UserID = value
                NotifyPropertyChanged("Users_UserID")
            ElseIf value.HasValue AndAlso m_Users_UserID.HasValue AndAlso Not value.Equals(m_Users_UserID) Then
                m_Users_UserID = value
                NotifyPropertyChanged("Users_UserID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original property returns the baseline from the last AcceptChanges, or Nothing if the
    ''' object was never accepted.
    ''' </summary>
    Public ReadOnly Property OriginalPayment_Name_TX() As String
        Get
            Return m_OrgPayment_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAmount_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmount_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPay_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgPay_DT
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
        Get
            Return m_OrgRef_Sale_Pay_CD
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
    ''' Keyed on the current payment name, not the original, so editing Payment_Name_TX changes the
    ''' key, and an unnamed row has a Nothing or empty key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Payment_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and accepts it as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_HouseChargeDailyReport)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, or reading dto.DtoGUID throws. Values go through the setters, so
    ''' only fields that differ from the current ones raise notifications.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_HouseChargeDailyReport, ByVal Accept As Boolean)

        StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID

        ' The deleted flag is taken from the dto before the field values are loaded.
        IsDeleted = dto.IsDeleted

        Payment_Name_TX = dto.Payment_Name_TX

        Amount_NR = dto.Amount_NR

        Pay_DT = dto.Pay_DT

        Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD

        Store_ID = dto.Store_ID

        Reg_Num_NR = dto.Reg_Num_NR

        Users_UserID = dto.Users_UserID

        EndDataLoad()
        ' With Accept False the earlier baseline survives. For example, loading Amount 10 over an
        ' accepted 8 leaves OriginalAmount_NR at 8.
        If Accept = True Then
            AcceptChanges()
        End If

        ' Child dtos are loaded last, after this row's own fields and flags are in place.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Each call builds a new dto and replaces m_Dto, so earlier returned dtos are not updated by
    ''' later edits.
    ''' </summary>
    Public Function GetDto() As dtoV_HouseChargeDailyReport
        m_Dto = New dtoV_HouseChargeDailyReport()
        m_Dto.DtoGUID = Me.DtoGUID

        m_Dto.IsDeleted = IsDeleted

        ' Insertion takes precedence: an inserted row's dto gets IsInserted, and HasChanges keeps
        ' its default even if fields changed.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Payment_Name_TX = Payment_Name_TX

        m_Dto.Amount_NR = Amount_NR

        m_Dto.Pay_DT = Pay_DT

        m_Dto.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD

        m_Dto.Store_ID = Store_ID

        m_Dto.Reg_Num_NR = Reg_Num_NR

        m_Dto.Users_UserID = Users_UserID


        ' Runs after the fields are copied, so the child dtos are gathered onto a fully populated
        ' m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Builds the copy through the parameterless constructor and the setters, so each non-empty
    ''' field raises a notification on the clone. IsDeleted, ParentList and the Original and Old
    ''' values are not copied.
    ''' </summary>
    Public Function GetClone() As V_HouseChargeDailyReport
        Dim bizCloneV_HouseChargeDailyReport As New V_HouseChargeDailyReport()
        bizCloneV_HouseChargeDailyReport.DtoGUID = Guid.NewGuid()
        bizCloneV_HouseChargeDailyReport.Payment_Name_TX = Payment_Name_TX
        bizCloneV_HouseChargeDailyReport.Amount_NR = Amount_NR
        bizCloneV_HouseChargeDailyReport.Pay_DT = Pay_DT
        bizCloneV_HouseChargeDailyReport.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        bizCloneV_HouseChargeDailyReport.Store_ID = Store_ID
        bizCloneV_HouseChargeDailyReport.Reg_Num_NR = Reg_Num_NR
        bizCloneV_HouseChargeDailyReport.Users_UserID = Users_UserID

        Return bizCloneV_HouseChargeDailyReport
    End Function
End Class
