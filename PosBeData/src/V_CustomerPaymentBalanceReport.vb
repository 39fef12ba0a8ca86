' Holds one customer payment row (customer id, amount, audit fields, active flag and payment date)
' as an editable business object that keeps three copies of each field: the current value, an
' "Old" copy for cancelling an edit, and an "Org" copy of the last accepted state. LoadDataFromDto
' fills the current values through the property setters between StartDataLoad and EndDataLoad,
' then by default calls AcceptChanges to copy them into the Org fields. GetDto runs the other way,
' building a fresh transfer object and marking it as inserted or changed. BeginEdit and CancelEdit
' bracket an edit: BeginEdit takes the Old snapshot and CancelEdit restores it.
Imports GalriVik
Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports PosCommon



Partial Public Class V_CustomerPaymentBalanceReport
    Inherits BaseBizDataObject
    ''' <summary>
    ''' No method here sets this, and LoadDataFromDto, GetDto and GetClone do not carry it. Every
    ''' new instance, clones included, starts at 0.
    ''' </summary>
    Public Property RunningTotal As Decimal = 0
    Public Sub New()
        MyBase.New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly instead of through the setters, so no change
    ''' notifications are raised. The Old and Org copies stay Nothing until BeginEdit or
    ''' AcceptChanges runs, and LoadNew is not called on this path.
    ''' </summary>
    Public Sub New(ByVal nCust_ID As Nullable(Of Decimal), ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nCreat_BY As String,
                   ByVal nCreat_DT As Nullable(Of Date), ByVal nActiv_YN As String, ByVal nPay_DT As Nullable(Of Date))

        m_Cust_ID = nCust_ID

        m_Amnt_NR = nAmnt_NR

        m_Mod_BY = nMod_BY

        m_Mod_DT = nMod_DT

        m_Creat_BY = nCreat_BY

        m_Creat_DT = nCreat_DT

        m_Activ_YN = nActiv_YN

        m_Pay_DT = nPay_DT
    End Sub

    ''' <summary>
    ''' Friend scope lets the owning collection set this directly. CancelEdit uses it to take a new
    ''' object back out of its list.
    ''' </summary>
    Friend m_ParentList As V_CustomerPaymentBalanceReportCollection

    Public Property ParentList As V_CustomerPaymentBalanceReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_CustomerPaymentBalanceReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each current value into its Org field before the base call, so the Original*
    ''' properties report the state as of this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgCust_ID = Me.m_Cust_ID
        Me.m_OrgAmnt_NR = Me.m_Amnt_NR
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgPay_DT = Me.m_Pay_DT

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The guard keeps nested calls from overwriting the first snapshot. For example, BeginEdit,
    ''' then Amnt_NR 10→20, then BeginEdit again, then CancelEdit restores 10, not 20.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not Me.m_Editing) Then
            Me.m_OldCust_ID = Me.m_Cust_ID
            Me.m_OldAmnt_NR = Me.m_Amnt_NR
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldPay_DT = Me.m_Pay_DT

        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the Old values straight into the backing fields, so no property-change
    ''' notifications are raised for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Cust_ID = Me.m_OldCust_ID
            Me.m_Amnt_NR = Me.m_OldAmnt_NR
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Pay_DT = Me.m_OldPay_DT

        End If
        ' Runs even when no edit is open, so cancelling a new object that has a parent list always
        ' takes it out of that list.
        If (Me.m_NewObject And Not Me.m_ParentList Is Nothing) Then
            Me.m_ParentList.Remove(Me)
        End If
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Pairs this object with its transfer object: LoadDataFromDto copies it in, GetDto copies it
    ''' out, and GetClone gives the copy a fresh one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last loaded or last built; each GetDto call replaces it.
    ''' </summary>
    Private m_Dto As dtoV_CustomerPaymentBalanceReport
    Private m_Cust_ID As Decimal?

    Public Property Cust_ID As Decimal?
        Get


            Return Me.m_Cust_ID

        End Get
        Set(ByVal value As Decimal?)
            ' Three cases raise a change: Nothing→value, value→Nothing, or two different values.
            ' For example, 5→5 and Nothing→Nothing change nothing and raise no event, while 5→7
            ' stores 7 and notifies. The non-short-circuit And is harmless here because HasValue
            ' never throws.
            If value.HasValue And Not Me.m_Cust_ID.HasValue Then

                Me.m_Cust_ID = value
                Me.NotifyPropertyChanged("Cust_ID")
            ElseIf Me.m_Cust_ID.HasValue And Not value.HasValue Then

                Me.m_Cust_ID = value
                Me.NotifyPropertyChanged("Cust_ID")
            ElseIf (value.HasValue AndAlso Me.m_Cust_ID.HasValue AndAlso Not value.Equals(Me.m_Cust_ID)) Then
                Me.m_Cust_ID = value
                Me.NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property
    Private m_Amnt_NR As Decimal?

    Public Property Amnt_NR As Decimal?
        Get


            Return Me.m_Amnt_NR

        End Get
        Set(ByVal value As Decimal?)
            ' Same three-case rule as Cust_ID, so assigning the current amount again raises no
            ' notification.
            If value.HasValue And Not Me.m_Amnt_NR.HasValue Then

                Me.m_Amnt_NR = value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf Me.m_Amnt_NR.HasValue And Not value.HasValue Then

                Me.m_Amnt_NR = value
                Me.NotifyPropertyChanged("Amnt_NR")
            ElseIf (value.HasValue AndAlso Me.m_Amnt_NR.HasValue AndAlso Not value.Equals(Me.m_Amnt_NR)) Then
                Me.m_Amnt_NR = value
                Me.NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property
    Private m_Mod_BY As String

    Public Property Mod_BY As String
        Get


            Return Me.m_Mod_BY

        End Get
        Set(ByVal value As String)
            ' Nothing and "" count as the same value here. If m_Mod_BY is "" and Nothing is
            ' assigned, all three tests fail and the field keeps "". Non-empty strings are
            ' compared with String.Equals, which is ordinal and case-sensitive, so "abc"→"ABC"
            ' counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then

                Me.m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(value) Then

                Me.m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not value.Equals(Me.m_Mod_BY)) Then
                Me.m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Private m_Mod_DT As Nullable(Of Date)

    Public Property Mod_DT As Nullable(Of Date)
        Get


            Return Me.m_Mod_DT

        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Nullable Equals compares the underlying dates once both sides have a value, so
            ' assigning an equal date raises nothing.
            If value.HasValue And Not Me.m_Mod_DT.HasValue Then

                Me.m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not value.HasValue Then

                Me.m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not value.Equals(Me.m_Mod_DT)) Then
                Me.m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Private m_Creat_BY As String

    Public Property Creat_BY As String
        Get


            Return Me.m_Creat_BY

        End Get
        Set(ByVal value As String)
            ' Follows the Mod_BY rule: switching between Nothing and "" is neither stored nor
            ' notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then

                Me.m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(value) Then

                Me.m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not value.Equals(Me.m_Creat_BY)) Then
                Me.m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Private m_Creat_DT As Nullable(Of Date)

    Public Property Creat_DT As Nullable(Of Date)
        Get


            Return Me.m_Creat_DT

        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Same nullable-date rule as Mod_DT.
            If value.HasValue And Not Me.m_Creat_DT.HasValue Then

                Me.m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not value.HasValue Then

                Me.m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not value.Equals(Me.m_Creat_DT)) Then
                Me.m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Private m_Activ_YN As String

    Public Property Activ_YN As String
        Get


            Return Me.m_Activ_YN

        End Get
        Set(ByVal value As String)
            ' Accepts any non-empty string, and nothing here limits it to particular letters.
            ' Switching between Nothing and "" is ignored, as with the other string properties.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then

                Me.m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(value) Then

                Me.m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not value.Equals(Me.m_Activ_YN)) Then
                Me.m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Private m_Pay_DT As Nullable(Of Date)

    Public Property Pay_DT As Nullable(Of Date)
        Get


            Return Me.m_Pay_DT

        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Same nullable-date rule as Mod_DT and Creat_DT.
            If value.HasValue And Not Me.m_Pay_DT.HasValue Then

                Me.m_Pay_DT = value
                Me.NotifyPropertyChanged("Pay_DT")
            ElseIf Me.m_Pay_DT.HasValue And Not value.HasValue Then

                Me.m_Pay_DT = value
                Me.NotifyPropertyChanged("Pay_DT")
            ElseIf (value.HasValue AndAlso Me.m_Pay_DT.HasValue AndAlso Not value.Equals(Me.m_Pay_DT)) Then
                Me.m_Pay_DT = value
                Me.NotifyPropertyChanged("Pay_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Written only by BeginEdit and read only by CancelEdit, so these hold the values from the
    ''' start of the current edit.
    ''' </summary>
    Private m_OldCust_ID As Decimal?

    Private m_OldAmnt_NR As Decimal?

    Private m_OldMod_BY As String

    Private m_OldMod_DT As Nullable(Of Date)

    Private m_OldCreat_BY As String

    Private m_OldCreat_DT As Nullable(Of Date)

    Private m_OldActiv_YN As String

    Private m_OldPay_DT As Nullable(Of Date)

    ''' <summary>
    ''' Written only by AcceptChanges; until that first runs, each of these is Nothing.
    ''' </summary>
    Private m_OrgCust_ID As Decimal?

    Private m_OrgAmnt_NR As Decimal?

    Private m_OrgMod_BY As String

    Private m_OrgMod_DT As Nullable(Of Date)

    Private m_OrgCreat_BY As String

    Private m_OrgCreat_DT As Nullable(Of Date)

    Private m_OrgActiv_YN As String

    Private m_OrgPay_DT As Nullable(Of Date)

    ''' <summary>
    ''' These read-only views return the Org snapshot, so after a load with Accept = False they
    ''' still show the earlier accepted values.
    ''' </summary>
    Public ReadOnly Property OriginalCust_ID As Decimal?
        Get
            Return Me.m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAmnt_NR As Decimal?
        Get
            Return Me.m_OrgAmnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPay_DT As Nullable(Of Date)
        Get
            Return Me.m_OrgPay_DT
        End Get
    End Property
    ''' <summary>
    ''' Boxing a Decimal? that has no value gives Nothing, so an object with no Cust_ID reports a
    ''' Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Cust_ID
        End Get
    End Property

    ''' <summary>
    ''' Default overload: the loaded values become the accepted originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerPaymentBalanceReport)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' A Nothing dto fails at the first member access, after StartDataLoad has already run. The
    ''' setters only notify for fields whose value actually changes.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_CustomerPaymentBalanceReport, ByVal Accept As Boolean)
        Me.StartDataLoad()
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        Me.Cust_ID = dto.Cust_ID

        Me.Amnt_NR = dto.Amnt_NR

        Me.Mod_BY = dto.Mod_BY

        Me.Mod_DT = dto.Mod_DT

        Me.Creat_BY = dto.Creat_BY

        Me.Creat_DT = dto.Creat_DT

        Me.Activ_YN = dto.Activ_YN

        Me.Pay_DT = dto.Pay_DT

        Me.EndDataLoad()
        ' With Accept = False the Org copies keep their earlier values, so the newly loaded values
        ' differ from the originals.
        If (Accept) Then
            Me.AcceptChanges()
        End If

        ' Child objects load after this object's own fields and the optional accept step.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call rather than updating the cached one.
    ''' </summary>
    Public Function GetDto() As dtoV_CustomerPaymentBalanceReport
        Me.m_Dto = New dtoV_CustomerPaymentBalanceReport()
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object gets only IsInserted set, and HasChanges stays at the dto's default
        ' even if fields changed. IsDeleted is copied whatever the outcome.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If
        Me.m_Dto.Cust_ID = Me.Cust_ID

        Me.m_Dto.Amnt_NR = Me.Amnt_NR

        Me.m_Dto.Mod_BY = Me.Mod_BY

        Me.m_Dto.Mod_DT = Me.Mod_DT

        Me.m_Dto.Creat_BY = Me.Creat_BY

        Me.m_Dto.Creat_DT = Me.Creat_DT

        Me.m_Dto.Activ_YN = Me.Activ_YN

        Me.m_Dto.Pay_DT = Me.Pay_DT

        ' Runs after the scalar fields are copied and before m_Dto is returned, so child dtos
        ' attach to this newly built instance.
        Me.GetChildDtos()
        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' The parameterless constructor runs LoadNew. A new GUID keeps the clone's dto identity
    ''' separate from the source. ParentList, IsDeleted, the Org and Old copies, and RunningTotal
    ''' are not copied.
    ''' </summary>
    Public Function GetClone() As V_CustomerPaymentBalanceReport
        Dim clone As New V_CustomerPaymentBalanceReport()

        clone.DtoGUID = System.Guid.NewGuid()
        clone.Cust_ID = Me.Cust_ID
        clone.Amnt_NR = Me.Amnt_NR
        clone.Mod_BY = Me.Mod_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Creat_DT = Me.Creat_DT
        clone.Activ_YN = Me.Activ_YN
        clone.Pay_DT = Me.Pay_DT
        Return clone
    End Function

End Class
