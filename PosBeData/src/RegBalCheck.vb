Imports System.Runtime.Serialization
Imports GalriVik
Imports System.ComponentModel
Imports PosCommon

''' <summary>
''' One check counted while balancing a register drawer. It keeps three value sets: current values,
''' Old values for edit undo, and Org values from the last AcceptChanges. It also holds display-only
''' state for auto-add entry.
''' </summary>
Public Class RegBalCheck
    Inherits BaseBizDataObject

    ' UI-specific display properties (not persisted to database)
    Private m_UnconfirmedCheckAmount As Decimal
    ''' <summary>
    ''' Stored as a plain Decimal behind a nullable property, so no value is held as 0.
    ''' </summary>
    Private m_DisplayedCheckAmount As Decimal
    Private m_AutoAddCheckMode As Boolean
    Private m_UserConfirmedCheck As Boolean  ' Track if user clicked Done button

    Public Property AutoAddCheckMode() As Boolean
        Get
            Return m_AutoAddCheckMode
        End Get
        Set(ByVal Value As Boolean)
            m_AutoAddCheckMode = Value
        End Set
    End Property
    ''' <summary>
    ''' Indicates if the user has explicitly confirmed this check by clicking Done
    ''' False by default, set to True when user clicks Done button
    ''' Used by UI to determine if balance total should include this check
    ''' </summary>
    Public Property UserConfirmedCheck() As Boolean
        Get
            Return m_UserConfirmedCheck
        End Get
        Set(ByVal Value As Boolean)
            m_UserConfirmedCheck = Value
        End Set
    End Property
    ''' <summary>
    ''' UI-managed check amount being entered by user in auto-add mode
    ''' Used to track unconfirmed input before user clicks Done button
    ''' Only updates actual Check_Amnt_NR when Done is clicked
    ''' </summary>
    Public Property UnconfirmedCheckAmount() As Decimal
        Get
            Return m_UnconfirmedCheckAmount
        End Get
        Set(ByVal Value As Decimal)
            m_UnconfirmedCheckAmount = Value
        End Set
    End Property
    ''' <summary>
    ''' Check amount displayed in drawer balance
    ''' In auto-add mode, checks only display after user confirms with Done button
    ''' </summary>
    Public Property DisplayedCheckAmount() As Decimal?
        Get
            Return m_DisplayedCheckAmount
        End Get
        Set(ByVal Value As Decimal?)
            ' Nothing is stored as 0, so the getter never returns Nothing. A confirmed check with
            ' no amount therefore displays as 0.
            m_DisplayedCheckAmount = If(Value.HasValue, Value.Value, 0)
        End Set
    End Property

    ''' <summary>
    ''' Confirm check by marking user confirmed and setting the amount
    ''' Used by UI when user clicks Done button after entering check amount
    ''' </summary>
    Public Sub ConfirmCheck(amount As Decimal)
        ' The flag is set before the amount. The amount setter raises a change notification, so
        ' anything reacting to it already sees the check as confirmed. Passing the amount it
        ' already holds raises no notification at all.
        Me.UserConfirmedCheck = True
        Me.Check_Amnt_NR = amount
    End Sub

    ''' <summary>
    ''' Unconfirm check - reset user confirmation and amount
    ''' </summary>
    Public Sub UnconfirmCheck()
        Me.UserConfirmedCheck = False
        ' The amount is set to 0, not Nothing, so HasValue stays True. EnsureAutoAddState treats 0
        ' the same as no amount.
        Me.Check_Amnt_NR = 0
    End Sub

    ''' <summary>
    ''' Enable auto-add check mode for this check
    ''' </summary>
    Public Sub EnableAutoAddMode()
        ' Only the flag is set. A later EnsureAutoAddState will then skip its confirmation
        ' inference, because it only runs while AutoAddCheckMode is False.
        Me.AutoAddCheckMode = True
    End Sub

    ''' <summary>
    ''' Called when this check is displayed in the UI
    ''' If the check is in auto-add mode but not yet marked, initialize it
    ''' Preserves UserConfirmedCheck if check was previously confirmed (has amount)
    ''' </summary>
    Public Sub EnsureAutoAddState()
        ' If this check just became auto-add enabled, initialize it
        If Me.AutoAddCheckMode = False Then
            Me.AutoAddCheckMode = True
            ' Check if this check already has an amount (was previously confirmed)
            If Not Me.Check_Amnt_NR.HasValue OrElse Me.Check_Amnt_NR.Value = 0 Then
                ' No amount yet - treat as fresh unconfirmed check
                Me.UserConfirmedCheck = False
            Else
                ' Has amount - preserve confirmed status
                Me.UserConfirmedCheck = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Update UI display state based on check mode and confirmation status
    ''' </summary>
    Public Sub SetUIDisplayAmount()
        ' In auto-add mode the unconfirmed amount is shown until the user confirms. A confirmed or
        ' normal check shows Check_Amnt_NR, and Nothing displays as 0.
        If Me.AutoAddCheckMode Then
            If Me.UserConfirmedCheck Then
                ' User clicked Done - display confirmed amount
                Me.DisplayedCheckAmount = Me.Check_Amnt_NR
            Else
                ' Auto-add just enabled - display unconfirmed amount
                Me.DisplayedCheckAmount = Me.UnconfirmedCheckAmount
            End If
        Else
            ' Not in auto-add mode - display the amount normally
            Me.DisplayedCheckAmount = Me.Check_Amnt_NR
        End If
    End Sub

    ''' <summary>
    ''' DtoGUID is not serialized. It only matches this object to its dto.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_Dto As PosCommon.dtoRegBalCheck

    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Fields are assigned directly, so no change notifications fire, and LoadNew is not called,
    ''' unlike the parameterless constructor. The Original* values stay empty until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nReg_Bal_Check_ID As Nullable(Of Decimal), ByVal nReg_Bal_ID As Nullable(Of Decimal), ByVal nCheck_Amnt_NR As Nullable(Of Decimal), _
                ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, _
                ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String)
        Me.m_Reg_Bal_Check_ID = nReg_Bal_Check_ID
        Me.m_Reg_Bal_ID = nReg_Bal_ID
        Me.m_Check_Amnt_NR = nCheck_Amnt_NR
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
    End Sub
    ''' <summary>
    ''' The current values become the originals reported by the Original* properties. They are
    ''' copied before the base class finishes accepting.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgReg_Bal_Check_ID = m_Reg_Bal_Check_ID
        m_OrgReg_Bal_ID = m_Reg_Bal_ID
        m_OrgCheck_Amnt_NR = m_Check_Amnt_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit. Nested calls keep it, so CancelEdit
        ' goes back to the state before the first BeginEdit.
        If m_Editing = False Then
            m_OldReg_Bal_Check_ID = m_Reg_Bal_Check_ID
            m_OldReg_Bal_ID = m_Reg_Bal_ID
            m_OldCheck_Amnt_NR = m_Check_Amnt_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' Fields are restored directly, bypassing the property setters. No property change is
        ' raised and the parent list is not told that the amount reverted.
        If m_Editing = True Then
            m_Reg_Bal_Check_ID = m_OldReg_Bal_Check_ID
            m_Reg_Bal_ID = m_OldReg_Bal_ID
            m_Check_Amnt_NR = m_OldCheck_Amnt_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
        End If
        ' A new object removes itself from its parent list on cancel, even when BeginEdit was
        ' never called.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' The parent reference is left out of serialization. When it is Nothing, amount changes notify
    ''' no list.
    ''' </summary>
    <IgnoreDataMember()> Public Property ParentList() As RegBalCheckCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RegBalCheckCollection)
            m_ParentList = value
        End Set
    End Property

    Protected Overrides Sub Validate(prop As String)
        ' Call base validation first
        MyBase.Validate(prop)

        ' Notify parent when Check_Amnt_NR changes (affects drawer total)
        If prop = "Check_Amnt_NR" AndAlso ParentList IsNot Nothing Then
            ParentList.NotifyParent()
        End If
    End Sub


    ''' <summary>
    ''' Identifies each dto independant of repeated downloading. Database field: None
    ''' </summary>
    ''' <remarks></remarks>
    <IgnoreDataMember()> Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' Database field: Reg_Bal_Check_ID 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>Decimal</value>
    ''' <returns>Decimal</returns>
    ''' <remarks></remarks>
    <DataMember()> Public Property Reg_Bal_Check_ID() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Bal_Check_ID.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Bal_Check_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Reg_Bal_Check_ID.HasValue Then
                m_Reg_Bal_Check_ID = value
                NotifyPropertyChanged("Reg_Bal_Check_ID")
            ElseIf m_Reg_Bal_Check_ID.HasValue And Not value.HasValue Then
                m_Reg_Bal_Check_ID = value
                NotifyPropertyChanged("Reg_Bal_Check_ID")
            ElseIf value.HasValue And m_Reg_Bal_Check_ID.HasValue Then
                If Not value.Equals(m_Reg_Bal_Check_ID) Then
                    m_Reg_Bal_Check_ID = value
                    NotifyPropertyChanged("Reg_Bal_Check_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database field: Reg_Bal_ID 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>Decimal</value>
    ''' <returns>Decimal</returns>
    ''' <remarks></remarks>
    <DataMember()> Public Property Reg_Bal_ID() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Bal_ID.HasValue Then
                Return Nothing
            Else
                Return m_Reg_Bal_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Reg_Bal_ID.HasValue Then
                m_Reg_Bal_ID = value
                NotifyPropertyChanged("Reg_Bal_ID")
            ElseIf m_Reg_Bal_ID.HasValue And Not value.HasValue Then
                m_Reg_Bal_ID = value
                NotifyPropertyChanged("Reg_Bal_ID")
            ElseIf value.HasValue And m_Reg_Bal_ID.HasValue Then
                If Not value.Equals(m_Reg_Bal_ID) Then
                    m_Reg_Bal_ID = value
                    NotifyPropertyChanged("Reg_Bal_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database field: Check_Amnt_NR 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>Decimal</value>
    ''' <returns>Decimal</returns>
    ''' <remarks></remarks>
    <DataMember()> Public Property Check_Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Check_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Check_Amnt_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' A notification is raised only on a real change. Nothing to Nothing, or 25.00 to
            ' 25.0, raises none, because Equals compares decimals by value and ignores scale. The
            ' one notification raised by a real change is what, through Validate, tells the parent
            ' list to update.
            If value.HasValue And Not m_Check_Amnt_NR.HasValue Then
                m_Check_Amnt_NR = value
                NotifyPropertyChanged("Check_Amnt_NR")
            ElseIf m_Check_Amnt_NR.HasValue And Not value.HasValue Then
                m_Check_Amnt_NR = value
                NotifyPropertyChanged("Check_Amnt_NR")
            ElseIf value.HasValue And m_Check_Amnt_NR.HasValue Then
                If Not value.Equals(m_Check_Amnt_NR) Then
                    m_Check_Amnt_NR = value
                    NotifyPropertyChanged("Check_Amnt_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database field: Creat_DT 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>datetime</value>
    ''' <returns>datetime</returns>
    ''' <remarks></remarks>
    <DataMember()> Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue And m_Creat_DT.HasValue Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database field: Creat_BY 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>nvarchar</value>
    ''' <returns>nvarchar</returns>
    ''' <remarks></remarks>
    <DataMember()> Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Nothing and "" count as the same value here. Switching between them raises no
            ' notification and keeps the old value. A non-empty value is compared
            ' case-sensitively, so "abc" to "ABC" does notify.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database field: Mod_DT 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>datetime</value>
    ''' <returns>datetime</returns>
    ''' <remarks></remarks>
    <DataMember()> Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue And m_Mod_DT.HasValue Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Database field: Mod_BY 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>nvarchar</value>
    ''' <returns>nvarchar</returns>
    ''' <remarks></remarks>
    <DataMember()> Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Old values are filled by BeginEdit and read by CancelEdit.
    ''' </summary>
    Private m_OldReg_Bal_Check_ID As Nullable(Of Decimal)
    Private m_OldReg_Bal_ID As Nullable(Of Decimal)
    Private m_OldCheck_Amnt_NR As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_Reg_Bal_Check_ID As Nullable(Of Decimal)
    Private m_Reg_Bal_ID As Nullable(Of Decimal)
    Private m_Check_Amnt_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' The Org values are filled only by AcceptChanges.
    ''' </summary>
    Private m_OrgReg_Bal_Check_ID As Nullable(Of Decimal)
    Private m_OrgReg_Bal_ID As Nullable(Of Decimal)
    Private m_OrgCheck_Amnt_NR As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Friend m_ParentList As RegBalCheckCollection
    ''' <summary>
    ''' Original Reg_Bal_Check_ID - Database field: Reg_Bal_Check_ID 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>Decimal</value>
    ''' <returns>Decimal</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalReg_Bal_Check_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Bal_Check_ID
        End Get
    End Property

    ''' <summary>
    ''' Original Reg_Bal_ID - Database field: Reg_Bal_ID 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>Decimal</value>
    ''' <returns>Decimal</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalReg_Bal_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Bal_ID
        End Get
    End Property

    ''' <summary>
    ''' Original Check_Amnt_NR - Database field: Check_Amnt_NR 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>Decimal</value>
    ''' <returns>Decimal</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalCheck_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCheck_Amnt_NR
        End Get
    End Property

    ''' <summary>
    ''' Original Creat_DT - Database field: Creat_DT 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>datetime</value>
    ''' <returns>datetime</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    ''' <summary>
    ''' Original Creat_BY - Database field: Creat_BY 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>nvarchar</value>
    ''' <returns>nvarchar</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    ''' <summary>
    ''' Original Mod_DT - Database field: Mod_DT 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>datetime</value>
    ''' <returns>datetime</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    ''' <summary>
    ''' Original Mod_BY - Database field: Mod_BY 
    ''' Allows Null: True
    ''' </summary>
    ''' <value>nvarchar</value>
    ''' <returns>nvarchar</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ''' <summary>
    ''' This is Nothing until the check has an ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Reg_Bal_Check_ID
        End Get
    End Property


    ''' <summary>
    ''' Populates Busienss Object from a Dto.
    ''' </summary>
    ''' <param name="dto">Dto</param>
    ''' <remarks>Does not make a copy of the dto. We reference it to update it later.</remarks>
    Public Sub LoadDataFromDto(ByVal dto As dtoRegBalCheck)
        ' By default the loaded values are accepted as unchanged.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing. The dto is kept by reference, not copied. Values are set between
    ''' StartDataLoad and EndDataLoad. AcceptChanges runs after EndDataLoad, so the loaded values
    ''' become the originals. Child dtos load last.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRegBalCheck, Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        ' Here we assign values from the of each field from the dto to the BizObject.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Reg_Bal_Check_ID = dto.Reg_Bal_Check_ID
        Me.Reg_Bal_ID = dto.Reg_Bal_ID
        Me.Check_Amnt_NR = dto.Check_Amnt_NR
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY

        Me.EndDataLoad()
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Createds a Dto from the Business Object.
    ''' </summary>
    ''' <returns>Dto</returns>
    ''' <remarks></remarks>
    Public Function GetDto() As dtoRegBalCheck
        ' m_Dto is replaced by a new instance, so the dto passed to LoadDataFromDto is no longer
        ' referenced.
        m_Dto = New dtoRegBalCheck
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object sends IsInserted only. HasChanges is set only when the object is not
        ' inserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
            'We Need to send everything
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Reg_Bal_Check_ID = Reg_Bal_Check_ID
        m_Dto.Reg_Bal_ID = Reg_Bal_ID
        m_Dto.Check_Amnt_NR = Check_Amnt_NR
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        ' This runs after m_Dto is assigned and all fields are filled.
        GetChildDtos()
        Return m_Dto
    End Function


    ''' <summary>
    ''' The copy gets a new DtoGUID, so it is not matched with this object. IsDeleted, ParentList
    ''' and the auto-add display state are not copied. The values are set through the setters and
    ''' are not accepted.
    ''' </summary>
    Public Function GetClone() As RegBalCheck
        Dim newItem As New RegBalCheck
        newItem.DtoGUID = Guid.NewGuid()

        newItem.Reg_Bal_Check_ID = Reg_Bal_Check_ID
        newItem.Reg_Bal_ID = Reg_Bal_ID
        newItem.Check_Amnt_NR = Check_Amnt_NR
        newItem.Creat_DT = Creat_DT
        newItem.Creat_BY = Creat_BY
        newItem.Mod_DT = Mod_DT
        newItem.Mod_BY = Mod_BY
        Return newItem
    End Function

End Class
