' Keeps one cashier login/logout record as an editable business object with three copies of every
' column: the live fields, a backup that BeginEdit takes and CancelEdit restores, and an original
' snapshot that AcceptChanges refreshes. Data normally arrives through LoadDataFromDto, which
' sends each DTO value through the property setters between StartDataLoad and EndDataLoad and
' then, by default, accepts the result as the original. GetDto goes the other way, building a
' fresh dtoCashierTime from the current values and flags, and DtoGUID is copied in both directions
' so an object and its DTO stay paired. Setters assign and raise NotifyPropertyChanged only on a
' real change, and ParentList lets CancelEdit remove a never-saved row from its collection.
Imports PosCommon

Public Class CashierTime
    Inherits GalriVik.BaseBizDataObject

#Region " Class Level Variable "
    Private m_DtoGUID As Guid                  ' Is GUID to be used to make Dtos same
    ''' <summary>
    ''' Holds the DTO most recently loaded by LoadDataFromDto or built by GetDto; each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoCashierTime

    Private m_Cashier_Time_ID As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Emp_ID As Decimal?
    Private m_Login_DT As Date?
    Private m_LogOut_DT As Date?
    Private m_Reg_No_NR As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Store_Number_TX As String

#End Region


#Region " Backup Variables (for rollback) "
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit;
    ''' these fields are not touched anywhere else.
    ''' </summary>
    Private m_OldCashier_Time_ID As Decimal?
    Private m_OldStore_ID As Decimal?
    Private m_OldEmp_ID As Decimal?
    Private m_OldLogin_DT As Date?
    Private m_OldLogOut_DT As Date?
    Private m_OldReg_No_NR As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStore_Number_TX As String

#End Region


#Region " State Variables for transaction rollback "
    ''' <summary>
    ''' Friend, so the owning collection in the same assembly can set it directly; CancelEdit uses
    ''' it to remove a new object that was cancelled.
    ''' </summary>
    Friend m_ParentList As CashierTimeCollection


    ''' <summary>
    ''' Gives Access to the List that contains this object (if any).
    ''' </summary>
    Public Property ParentList() As CashierTimeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As CashierTimeCollection)
            m_ParentList = value
        End Set
    End Property
#End Region

#Region " Constructors "

    ''' <summary>
    ''' Default construction calls LoadNew, which the parameterized constructor does not.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    Public Sub New(ByVal nCashier_Time_ID As Decimal?, _
      ByVal nStore_ID As Decimal?, _
      ByVal nEmp_ID As Decimal?, _
      ByVal nLogin_DT As Date?, _
      ByVal nLogOut_DT As Date?, _
      ByVal nReg_No_NR As Decimal?, _
      ByVal nCreat_DT As Date?, _
      ByVal nCreat_BY As String, _
      ByVal nMod_DT As Date?, _
      ByVal nMod_BY As String, _
      ByVal nActiv_YN As String, _
      ByVal nStore_Number_TX As String)
        ' The fields are written directly rather than through the properties, so no change
        ' notifications are raised here. AcceptChanges is not called either, so every Original*
        ' property stays Nothing until something calls AcceptChanges.
        MyBase.New()

        m_Cashier_Time_ID = nCashier_Time_ID
        m_Store_ID = nStore_ID
        m_Emp_ID = nEmp_ID
        m_Login_DT = nLogin_DT
        m_LogOut_DT = nLogOut_DT
        m_Reg_No_NR = nReg_No_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Store_Number_TX = nStore_Number_TX

    End Sub

#End Region


#Region " BeginEdit, CancelEdit, AcceptChanges implementation "

    ''' <summary>
    ''' Copies every live value into the m_Org fields before calling the base implementation, so the
    ''' Original* properties report the values as they stood at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCashier_Time_ID = m_Cashier_Time_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgEmp_ID = m_Emp_ID
        m_OrgLogin_DT = m_Login_DT
        m_OrgLogOut_DT = m_LogOut_DT
        m_OrgReg_No_NR = m_Reg_No_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStore_Number_TX = m_Store_Number_TX
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The backup is taken only when no edit is already open. A second BeginEdit before
        ' CancelEdit keeps the first snapshot, so CancelEdit rolls back to the state before the
        ' first BeginEdit.
        If Not m_Editing Then
            ' Create our backup
            m_OldCashier_Time_ID = m_Cashier_Time_ID
            m_OldStore_ID = m_Store_ID
            m_OldEmp_ID = m_Emp_ID
            m_OldLogin_DT = m_Login_DT
            m_OldLogOut_DT = m_LogOut_DT
            m_OldReg_No_NR = m_Reg_No_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStore_Number_TX = m_Store_Number_TX
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the backup by writing fields directly, bypassing the setters, so no
        ' NotifyPropertyChanged is raised for the rolled-back values.
        If m_Editing Then
            ' Copy back from backup to rollback changes
            m_Cashier_Time_ID = m_OldCashier_Time_ID
            m_Store_ID = m_OldStore_ID
            m_Emp_ID = m_OldEmp_ID
            m_Login_DT = m_OldLogin_DT
            m_LogOut_DT = m_OldLogOut_DT
            m_Reg_No_NR = m_OldReg_No_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Store_Number_TX = m_OldStore_Number_TX
        End If
        ' This check sits outside the m_Editing test, so a new object that belongs to a list is
        ' removed even when CancelEdit is called without a preceding BeginEdit.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#End Region


#Region "IsDirty/Bitmask implementation "

    ''' <summary>
    ''' Copied to the DTO by GetDto and back by LoadDataFromDto, so matching GUIDs link an object
    ''' with the DTO made from it; GetClone gives the copy a fresh GUID.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Cashier_Time_ID() As Decimal?
        Get
            ' The getter hands back Nothing for an empty field, otherwise a new nullable that
            ' holds the same value.
            If Not m_Cashier_Time_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Cashier_Time_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Three branches cover every change: empty to a value, a value to empty, and two
            ' different values. When both sides are empty, or both hold equal values, nothing is
            ' assigned and no notification is raised. The same pattern repeats in every nullable
            ' property below.
            If value.HasValue And Not m_Cashier_Time_ID.HasValue Then
                m_Cashier_Time_ID = value
                NotifyPropertyChanged("Cashier_Time_ID")
            ElseIf m_Cashier_Time_ID.HasValue And Not value.HasValue Then
                m_Cashier_Time_ID = value
                NotifyPropertyChanged("Cashier_Time_ID")
            Else
                ' Equals on two nullables with values compares the underlying values, so setting 5
                ' when 5 is stored does nothing, while setting 6 assigns and notifies.
                If value.HasValue AndAlso m_Cashier_Time_ID.HasValue AndAlso Not value.Equals(m_Cashier_Time_ID) Then
                    m_Cashier_Time_ID = value
                    NotifyPropertyChanged("Cashier_Time_ID")
                End If
            End If
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            Else
                If value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                    m_Store_ID = value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property

    Public Property Emp_ID() As Decimal?
        Get
            If Not m_Emp_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Emp_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Emp_ID.HasValue Then
                m_Emp_ID = value
                NotifyPropertyChanged("Emp_ID")
            ElseIf m_Emp_ID.HasValue And Not value.HasValue Then
                m_Emp_ID = value
                NotifyPropertyChanged("Emp_ID")
            Else
                If value.HasValue AndAlso m_Emp_ID.HasValue AndAlso Not value.Equals(m_Emp_ID) Then
                    m_Emp_ID = value
                    NotifyPropertyChanged("Emp_ID")
                End If
            End If
        End Set
    End Property

    Public Property Login_DT() As Date?
        Get
            If Not m_Login_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Login_DT.Value)
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Login_DT.HasValue Then
                m_Login_DT = value
                NotifyPropertyChanged("Login_DT")
            ElseIf m_Login_DT.HasValue And Not value.HasValue Then
                m_Login_DT = value
                NotifyPropertyChanged("Login_DT")
            Else
                ' For dates the comparison covers the full value including the time part, so a
                ' login time that differs by one second still counts as a change.
                If value.HasValue AndAlso m_Login_DT.HasValue AndAlso Not value.Equals(m_Login_DT) Then
                    m_Login_DT = value
                    NotifyPropertyChanged("Login_DT")
                End If
            End If
        End Set
    End Property

    Public Property LogOut_DT() As Date?
        Get
            If Not m_LogOut_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_LogOut_DT.Value)
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_LogOut_DT.HasValue Then
                m_LogOut_DT = value
                NotifyPropertyChanged("LogOut_DT")
            ElseIf m_LogOut_DT.HasValue And Not value.HasValue Then
                m_LogOut_DT = value
                NotifyPropertyChanged("LogOut_DT")
            Else
                If value.HasValue AndAlso m_LogOut_DT.HasValue AndAlso Not value.Equals(m_LogOut_DT) Then
                    m_LogOut_DT = value
                    NotifyPropertyChanged("LogOut_DT")
                End If
            End If
        End Set
    End Property

    Public Property Reg_No_NR() As Decimal?
        Get
            If Not m_Reg_No_NR.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Reg_No_NR.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Reg_No_NR.HasValue Then
                m_Reg_No_NR = value
                NotifyPropertyChanged("Reg_No_NR")
            ElseIf m_Reg_No_NR.HasValue And Not value.HasValue Then
                m_Reg_No_NR = value
                NotifyPropertyChanged("Reg_No_NR")
            Else
                If value.HasValue AndAlso m_Reg_No_NR.HasValue AndAlso Not value.Equals(m_Reg_No_NR) Then
                    m_Reg_No_NR = value
                    NotifyPropertyChanged("Reg_No_NR")
                End If
            End If
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Else
                If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' String.IsNullOrEmpty treats Nothing and an empty string as the same, so moving
            ' between them is not a change. For example, if the field is Nothing and value is an
            ' empty string, no branch matches and the field stays Nothing. The other string
            ' properties follow the same rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            Else
                ' String.Equals compares ordinally and is case-sensitive, so replacing "abc" with
                ' "ABC" assigns and notifies.
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            Else
                If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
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
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Because of the rule above, loading an empty string into a field that is Nothing
            ' leaves it as Nothing, but loading an empty string over a non-empty value stores the
            ' empty string.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Public Property Store_Number_TX() As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Number_TX) Then
                m_Store_Number_TX = value
                NotifyPropertyChanged("Store_Number_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Number_TX) And String.IsNullOrEmpty(value) Then
                m_Store_Number_TX = value
                NotifyPropertyChanged("Store_Number_TX")
            Else
                If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Number_TX) AndAlso Not value.Equals(m_Store_Number_TX) Then
                    m_Store_Number_TX = value
                    NotifyPropertyChanged("Store_Number_TX")
                End If
            End If
        End Set
    End Property


#End Region


#Region " Original Values Properties "

    ''' <summary>
    ''' Set only by AcceptChanges, and exposed read-only below, so callers can compare the current
    ''' values against the last accepted state.
    ''' </summary>
    Private m_OrgCashier_Time_ID As Decimal?
    Private m_OrgStore_ID As Decimal?
    Private m_OrgEmp_ID As Decimal?
    Private m_OrgLogin_DT As Date?
    Private m_OrgLogOut_DT As Date?
    Private m_OrgReg_No_NR As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStore_Number_TX As String

    Public ReadOnly Property OriginalCashier_Time_ID() As Decimal?
        Get
            Return m_OrgCashier_Time_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalEmp_ID() As Decimal?
        Get
            Return m_OrgEmp_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLogin_DT() As Date?
        Get
            Return m_OrgLogin_DT
        End Get
    End Property
    Public ReadOnly Property OriginalLogOut_DT() As Date?
        Get
            Return m_OrgLogOut_DT
        End Get
    End Property
    Public ReadOnly Property OriginalReg_No_NR() As Decimal?
        Get
            Return m_OrgReg_No_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Date?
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
    Public ReadOnly Property OriginalStore_Number_TX() As String
        Get
            Return m_OrgStore_Number_TX
        End Get
    End Property
#End Region


    ''' <summary>
    ''' The record's key is Cashier_Time_ID, boxed as Object; it is Nothing for a record that has no
    ''' ID yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Cashier_Time_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(dto As dtoCashierTime)
        ' This overload always accepts the loaded values, so the Original* properties match the
        ' DTO afterwards.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Passing a DTO of Nothing throws a NullReferenceException when dto.DtoGUID is read, after
    ''' StartDataLoad has already run and before EndDataLoad is reached.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoCashierTime, Accept As Boolean)
        ' Load data from DTO representing this object
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        ' Values go through the property setters, not the fields, so each one follows the
        ' change-only notification rules, including the Nothing and empty-string handling for
        ' strings.
        Cashier_Time_ID = dto.Cashier_Time_ID
        Store_ID = dto.Store_ID
        Emp_ID = dto.Emp_ID
        Login_DT = dto.Login_DT
        LogOut_DT = dto.LogOut_DT
        Reg_No_NR = dto.Reg_No_NR
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Store_Number_TX = dto.Store_Number_TX

        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the original snapshot reflects the fully loaded
        ' values. With Accept False, the Original* properties keep whatever they held before this
        ' load.
        If Accept Then AcceptChanges()

        ' Child DTOs are loaded last, after this object's own columns and original values are in
        ' place.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoCashierTime

        ' Make a DTO
        m_Dto = New dtoCashierTime()
        ' Load record data into the DTO.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' The two flags are exclusive. An inserted object sets only IsInserted, and HasChanges is
        ' set only for a row that is not inserted. A row with neither keeps both DTO flags as the
        ' new DTO created them.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' The values are read through the getters, so a field with no value is copied as Nothing.
        m_Dto.Cashier_Time_ID = Cashier_Time_ID
        m_Dto.Store_ID = Store_ID
        m_Dto.Emp_ID = Emp_ID
        m_Dto.Login_DT = Login_DT
        m_Dto.LogOut_DT = LogOut_DT
        m_Dto.Reg_No_NR = Reg_No_NR
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Store_Number_TX = Store_Number_TX

        ' now get the child DTO objects
        GetChildDtos()

        ' return the DTO
        Return m_Dto
    End Function

    Public Function GetClone() As CashierTime
        ' The clone starts from the default constructor, so LoadNew runs, and its values are then
        ' set through the setters. IsDeleted, the original values, the edit backup and ParentList
        ' are not copied, and the new DtoGUID keeps the clone from matching this object's DTOs.
        Return New CashierTime() With _
          {.DtoGUID = System.Guid.NewGuid, _
           .Cashier_Time_ID = Me.Cashier_Time_ID, _
           .Store_ID = Me.Store_ID, _
           .Emp_ID = Me.Emp_ID, _
           .Login_DT = Me.Login_DT, _
           .LogOut_DT = Me.LogOut_DT, _
           .Reg_No_NR = Me.Reg_No_NR, _
           .Creat_DT = Me.Creat_DT, _
           .Creat_BY = Me.Creat_BY, _
           .Mod_DT = Me.Mod_DT, _
           .Mod_BY = Me.Mod_BY, _
           .Activ_YN = Me.Activ_YN, _
           .Store_Number_TX = Me.Store_Number_TX}
    End Function

End Class
