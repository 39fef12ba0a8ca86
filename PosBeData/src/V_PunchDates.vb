Imports DB = Emitter
Imports PosCommon
Imports System.ComponentModel
Imports GalriVik

''' <summary>
''' Holds one punch row with three sets of values. The current fields are what the properties read
''' and write. The m_Old* copy is taken by BeginEdit and used by CancelEdit. The m_Org* copy is
''' taken by AcceptChanges and exposed through the Original* properties. DtoGUID and ParentList
''' belong to none of the three sets.
''' </summary>
Public Class V_PunchDates
    Inherits BaseBizDataObject

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO most recently loaded by LoadDataFromDto or built by GetDto. It is assigned
    ''' before LoadDataInChildDtos and before GetChildDtos run, so both calls see the DTO for the
    ''' current load or build.
    ''' </summary>
    Private m_Dto As dtoV_PunchDates
    ''' <summary>
    ''' These current fields are what every public data property reads and writes. The nullable
    ''' types let an absent value be Nothing rather than 0 or DateTime.MinValue, and the setters
    ''' treat Nothing as a distinct state.
    ''' </summary>
    Private m_Punch_ID As Decimal?
    Private m_Punch_DT As DateTime?
    Private m_Ref_Punch_CD As String

    ''' <summary>
    ''' These fields are written through their properties, by the parameterised constructor, or
    ''' directly by CancelEdit. No member of this class fills them in automatically when other
    ''' fields change.
    ''' </summary>
    Private m_UserID As Decimal?
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_Client_DT As DateTime?
    Private m_Mod_UTC_DT As DateTime?

    ''' <summary>
    ''' The text fields keep whatever string the setter or constructor stores. No length, trimming
    ''' or case rule is applied anywhere in this class.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Activ_YN As String
    Private m_Client_TX As String
    Private m_Client_Address_TX As String

    ''' <summary>
    ''' The lowercase spelling is carried into the property name and into the string passed to
    ''' NotifyPropertyChanged. A rename must change both, or listeners matching on the name stop
    ''' seeing changes.
    ''' </summary>
    Private m_time_period_id As Decimal?

    ''' <summary>
    ''' Start and end are separate fields with separate setters. Neither setter reads the other, so
    ''' no ordering between them is enforced here.
    ''' </summary>
    Private m_Time_Period_End_DT As DateTime?
    Private m_Time_Period_Start_DT As DateTime?
    Private m_Approved_YN As String

    ''' <summary>
    ''' These day, week and year parts sit beside Punch_DT but are not derived from it. Setting
    ''' Punch_DT leaves them unchanged, and setting them leaves Punch_DT unchanged.
    ''' </summary>
    Private m_Punch_Day As Decimal?
    Private m_Punch_Week As Decimal?
    Private m_Punch_Year As Decimal?
    Private m_Punch_Day_of_Week As Decimal?
    Private m_Punch_Text_Day_Of_Week As String
    ''' <summary>
    ''' Written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldPunch_ID As Decimal?
    ''' <summary>
    ''' Each field here pairs one-to-one with a current field. A new data property must be added to
    ''' both BeginEdit and CancelEdit, or a cancel would leave that property at its edited value.
    ''' </summary>
    Private m_OldPunch_DT As DateTime?
    Private m_OldRef_Punch_CD As String

    Private m_OldUserID As Decimal?
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_Client_DT As DateTime?
    Private m_OldMod_UTC_DT As DateTime?

    Private m_OldName_TX As String
    Private m_OldActiv_YN As String
    Private m_OldClient_TX As String
    Private m_OldClient_Address_TX As String

    Private m_Oldtime_period_id As Decimal?

    Private m_OldTime_Period_End_DT As DateTime?
    Private m_OldTime_Period_Start_DT As DateTime?
    Private m_OldApproved_YN As String

    Private m_OldPunch_Day As Decimal?
    Private m_OldPunch_Week As Decimal?
    Private m_OldPunch_Year As Decimal?
    Private m_OldPunch_Day_of_Week As Decimal?
    Private m_OldPunch_Text_Day_Of_Week As String

    ''' <summary>
    ''' Written only by AcceptChanges. Until it runs, these hold Nothing.
    ''' </summary>
    Private m_OrgPunch_ID As Decimal?
    ''' <summary>
    ''' This baseline pairs one-to-one with the current fields as well. A new data property needs a
    ''' copy line in AcceptChanges and its own Original* property, or its original value would stay
    ''' Nothing.
    ''' </summary>
    Private m_OrgPunch_DT As DateTime?
    Private m_OrgRef_Punch_CD As String

    Private m_OrgUserID As Decimal?
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_Client_DT As DateTime?
    Private m_OrgMod_UTC_DT As DateTime?

    Private m_OrgName_TX As String
    Private m_OrgActiv_YN As String
    Private m_OrgClient_TX As String
    Private m_OrgClient_Address_TX As String

    Private m_Orgtime_period_id As Decimal?

    Private m_OrgTime_Period_End_DT As DateTime?
    Private m_OrgTime_Period_Start_DT As DateTime?
    Private m_OrgApproved_YN As String

    Private m_OrgPunch_Day As Decimal?
    Private m_OrgPunch_Week As Decimal?
    Private m_OrgPunch_Year As Decimal?
    Private m_OrgPunch_Day_of_Week As Decimal?
    Private m_OrgPunch_Text_Day_Of_Week As String


    ''' <summary>
    ''' Friend so the owning collection can set it directly. CancelEdit uses it to drop a new row
    ''' that is cancelled.
    ''' </summary>
    Friend m_ParentList As V_PunchDatesCollection

    ''' <summary>
    ''' GetClone builds its copy with this constructor, so whatever LoadNew sets up is the clone's
    ''' starting state before the field values are copied over it.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub


    ''' <summary>
    ''' Assigns the fields directly, so no change notification is raised and LoadNew is not called.
    ''' DtoGUID and the Original* values stay unset until AcceptChanges or a later load.
    ''' </summary>
    Public Sub New(
    nPunch_ID As Decimal?,
    nPunch_DT As DateTime?,
    nRef_Punch_CD As String,
    nUserID As Decimal?,
    nCreat_BY As String,
    nCreat_DT As DateTime?,
    nMod_BY As String,
    nMod_DT As DateTime?,
    nMod_Client_DT As DateTime?,
    nMod_UTC_DT As DateTime?,
    nName_TX As String,
    nActiv_YN As String,
    nClient_TX As String,
    nClient_Address_TX As String,
    ntime_period_id As Decimal?,
    nTime_Period_End_DT As DateTime?,
    nTime_Period_Start_DT As DateTime?,
    nApproved_YN As String,
    nPunch_Day As Decimal?,
    nPunch_Week As Decimal?,
    nPunch_Year As Decimal?,
    nPunch_Day_of_Week As Decimal?,
    nPunch_Text_Day_Of_Week As String)
        ' The values are stored exactly as passed, so "" and Nothing stay distinct here. For
        ' example, an nRef_Punch_CD of "" is held as "", whereas the Ref_Punch_CD setter would not
        ' store "" over a held Nothing.
        m_Punch_ID = nPunch_ID
        m_Punch_DT = nPunch_DT
        m_Ref_Punch_CD = nRef_Punch_CD
        m_UserID = nUserID
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Mod_Client_DT = nMod_Client_DT
        m_Mod_UTC_DT = nMod_UTC_DT
        m_Name_TX = nName_TX
        m_Activ_YN = nActiv_YN
        m_Client_TX = nClient_TX
        m_Client_Address_TX = nClient_Address_TX
        m_time_period_id = ntime_period_id

        m_Time_Period_End_DT = nTime_Period_End_DT
        m_Time_Period_Start_DT = nTime_Period_Start_DT
        m_Approved_YN = nApproved_YN
        m_Punch_Day = nPunch_Day
        m_Punch_Week = nPunch_Week
        m_Punch_Year = nPunch_Year
        m_Punch_Day_of_Week = nPunch_Day_of_Week
        m_Punch_Text_Day_Of_Week = nPunch_Text_Day_Of_Week

    End Sub

    Public Property ParentList() As V_PunchDatesCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_PunchDatesCollection)
            ' Assigns the reference only. It neither adds the row to the collection nor removes it
            ' from a previous one, so callers must keep membership and this reference in step.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline for the Original* properties, then lets the base
    ''' class complete the accept.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' These are plain assignments of value types and string references. Strings cannot be
        ' changed in place, so later edits to the current fields can never alter the baseline
        ' taken here.
        m_OrgPunch_ID = m_Punch_ID
        m_OrgPunch_DT = m_Punch_DT
        m_OrgRef_Punch_CD = m_Ref_Punch_CD
        m_OrgUserID = m_UserID
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_Client_DT = m_Mod_Client_DT
        m_OrgMod_UTC_DT = m_Mod_UTC_DT
        m_OrgName_TX = m_Name_TX
        m_OrgActiv_YN = m_Activ_YN
        m_OrgClient_TX = m_Client_TX
        m_OrgClient_Address_TX = m_Client_Address_TX
        m_Orgtime_period_id = m_time_period_id
        m_OrgTime_Period_End_DT = m_Time_Period_End_DT
        m_OrgTime_Period_Start_DT = m_Time_Period_Start_DT
        m_OrgApproved_YN = m_Approved_YN
        m_OrgPunch_Day = m_Punch_Day
        m_OrgPunch_Week = m_Punch_Week
        m_OrgPunch_Year = m_Punch_Year
        m_OrgPunch_Day_of_Week = m_Punch_Day_of_Week
        m_OrgPunch_Text_Day_Of_Week = m_Punch_Text_Day_Of_Week

        ' The baseline is fully copied before the base call runs, so anything the base call reads
        ' through the Original* properties already sees the accepted values.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit of an edit takes the snapshot. Further calls while m_Editing is set
    ''' keep it, so CancelEdit returns to the state before the first call. Windows Forms binding can
    ''' call BeginEdit several times for one edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Worked case: Name_TX is "A", BeginEdit snapshots "A", the setter changes it to "B", and
        ' a second BeginEdit takes no snapshot. After a further change to "C", CancelEdit restores
        ' "A", not "B".
        If Not Me.m_Editing Then
            m_OldPunch_ID = m_Punch_ID
            m_OldPunch_DT = m_Punch_DT
            m_OldRef_Punch_CD = m_Ref_Punch_CD
            m_OldUserID = m_UserID
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_Client_DT = m_Mod_Client_DT
            m_OldMod_UTC_DT = m_Mod_UTC_DT
            m_OldName_TX = m_Name_TX
            m_OldActiv_YN = m_Activ_YN
            m_OldClient_TX = m_Client_TX
            m_OldClient_Address_TX = m_Client_Address_TX
            m_Oldtime_period_id = m_time_period_id
            m_OldTime_Period_End_DT = m_Time_Period_End_DT
            m_OldTime_Period_Start_DT = m_Time_Period_Start_DT
            m_OldApproved_YN = m_Approved_YN
            m_OldPunch_Day = m_Punch_Day
            m_OldPunch_Week = m_Punch_Week
            m_OldPunch_Year = m_Punch_Year
            m_OldPunch_Day_of_Week = m_Punch_Day_of_Week
            m_OldPunch_Text_Day_Of_Week = m_Punch_Text_Day_Of_Week
        End If
        ' This is set on repeat calls too. It stays True until CancelEdit clears it, so the
        ' snapshot taken by the first call is kept.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot by writing the fields directly, so no property-change
    ''' notification is raised for the restored values. If no edit is open, the fields are left as
    ''' they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' All 23 current fields are restored from the 23 snapshot fields. DtoGUID, ParentList and
        ' the Original* baseline are not touched by the restore.
        If Me.m_Editing Then
            ' Because the fields are written directly, the setters' rules are bypassed. A snapshot
            ' of "" is restored as "" even over a held Nothing, a case the Ref_Punch_CD setter
            ' would ignore.
            m_Punch_ID = m_OldPunch_ID
            m_Punch_DT = m_OldPunch_DT
            m_Ref_Punch_CD = m_OldRef_Punch_CD
            m_UserID = m_OldUserID
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_Client_DT = m_OldMod_Client_DT
            m_Mod_UTC_DT = m_OldMod_UTC_DT
            m_Name_TX = m_OldName_TX
            m_Activ_YN = m_OldActiv_YN
            m_Client_TX = m_OldClient_TX
            m_Client_Address_TX = m_OldClient_Address_TX
            m_time_period_id = m_Oldtime_period_id

            m_Time_Period_End_DT = m_OldTime_Period_End_DT
            m_Time_Period_Start_DT = m_OldTime_Period_Start_DT
            m_Approved_YN = m_OldApproved_YN
            m_Punch_Day = m_OldPunch_Day
            m_Punch_Week = m_OldPunch_Week
            m_Punch_Year = m_OldPunch_Year
            m_Punch_Day_of_Week = m_OldPunch_Day_of_Week
            m_Punch_Text_Day_Of_Week = m_OldPunch_Text_Day_Of_Week
        End If
        ' This check runs whether or not an edit was open. Cancelling a row with m_NewObject set
        ' removes it from ParentList even when BeginEdit was never called. When ParentList is
        ' Nothing, the row stays where it is.
        If m_NewObject Then
            ' The restore above runs before the removal, so a removed new row still carries its
            ' snapshot values.
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared in every case, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Read and written with no comparison and no NotifyPropertyChanged, unlike the data
    ''' properties. Assigning the same or a new Guid therefore never raises a change.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' This is the pattern for every Decimal? and DateTime? property: the value is stored and a
    ''' notification raised only when it moves between Nothing and a value, or between two unequal
    ''' values. Decimal equality ignores scale. With 1.0 held, setting 1.00 stores nothing and
    ''' raises nothing, so the held value keeps its single decimal place.
    ''' </summary>
    Public Property Punch_ID() As Decimal?
        Get
            ' Returns Nothing when empty, otherwise the held value.
            If Not m_Punch_ID.HasValue Then
                Return Nothing
            Else
                ' CType unwraps the held value, and New Decimal? wraps it again. The result equals
                ' m_Punch_ID, so the getter could be read as a plain return of the field.
                Return New Decimal?(CType(m_Punch_ID, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' When both value and the held field are Nothing, none of the three branches match.
            ' Nothing is stored and no notification is raised.
            If value.HasValue = True And Not m_Punch_ID.HasValue Then
                m_Punch_ID = value
                NotifyPropertyChanged("Punch_ID")
            ElseIf Not value.HasValue = True And m_Punch_ID.HasValue Then
                ' This branch is reached when value is Nothing and a value is held. Not applies to
                ' the whole comparison value.HasValue = True, because = binds tighter than Not in
                ' Visual Basic.
                m_Punch_ID = value
                NotifyPropertyChanged("Punch_ID")
            ElseIf value.HasValue = True And m_Punch_ID.HasValue Then
                ' Nullable Equals compares the two underlying Decimals. For example, setting 5
                ' over a held 5 does nothing, while setting 6 over 5 stores 6 and notifies once.
                If Not value.Equals(m_Punch_ID) Then
                    m_Punch_ID = value
                    NotifyPropertyChanged("Punch_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime.Equals compares ticks only. A new value that differs only in Kind is not stored,
    ''' and the old Kind stays.
    ''' </summary>
    Public Property Punch_DT() As DateTime?
        Get
            If Not m_Punch_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(CType(m_Punch_DT, DateTime))
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue = True And Not m_Punch_DT.HasValue Then
                m_Punch_DT = value
                NotifyPropertyChanged("Punch_DT")
            ElseIf Not value.HasValue = True And m_Punch_DT.HasValue Then
                m_Punch_DT = value
                NotifyPropertyChanged("Punch_DT")
            ElseIf value.HasValue = True And m_Punch_DT.HasValue Then
                ' For example, a held 08:00 set again to 08:00 raises nothing, while 08:01 is
                ' stored and notifies. Two values differing by a single tick count as different.
                If Not value.Equals(m_Punch_DT) Then
                    m_Punch_DT = value
                    NotifyPropertyChanged("Punch_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the pattern for every String property: Nothing and "" count as the same value.
    ''' Switching between them neither stores nor notifies, so with Nothing held, setting "" leaves
    ''' Nothing. Two non-empty values are compared with String.Equals, which is ordinal and
    ''' case-sensitive, so "y" over "Y" counts as a change.
    ''' </summary>
    Public Property Ref_Punch_CD() As String
        Get
            Return m_Ref_Punch_CD
        End Get
        Set(ByVal value As String)
            ' Plain And evaluates both IsNullOrEmpty calls, which is harmless here because neither
            ' call can throw on Nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Punch_CD) Then
                m_Ref_Punch_CD = value
                NotifyPropertyChanged("Ref_Punch_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Punch_CD) And String.IsNullOrEmpty(value) Then
                ' The value is stored as given. Clearing "A" with "" holds "", and a later Nothing
                ' then leaves the "" in place, since both count as empty.
                m_Ref_Punch_CD = value
                NotifyPropertyChanged("Ref_Punch_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Punch_CD) AndAlso Not value.Equals(m_Ref_Punch_CD) Then
                m_Ref_Punch_CD = value
                NotifyPropertyChanged("Ref_Punch_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Decimal? pattern described on Punch_ID. Assigning Nothing over a held value
    ''' stores Nothing and notifies, while Nothing over Nothing does nothing.
    ''' </summary>
    Public Property UserID() As Decimal?
        Get
            If Not m_UserID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_UserID, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And Not m_UserID.HasValue Then
                m_UserID = value
                NotifyPropertyChanged("UserID")
            ElseIf Not value.HasValue = True And m_UserID.HasValue Then
                m_UserID = value
                NotifyPropertyChanged("UserID")
            ElseIf value.HasValue = True And m_UserID.HasValue Then
                If Not value.Equals(m_UserID) Then
                    m_UserID = value
                    NotifyPropertyChanged("UserID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the String pattern described on Ref_Punch_CD. For example, "Bob" over "bob" stores
    ''' and notifies, because the comparison is case-sensitive.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the DateTime? pattern on Punch_DT, including the rule that a value differing only in
    ''' Kind is not stored.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(CType(m_Creat_DT, DateTime))
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue = True And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value.HasValue = True And m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue = True And m_Creat_DT.HasValue Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The same String rules as Creat_BY apply. Writing this field here does not touch Mod_DT or
    ''' any other field.
    ''' </summary>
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
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting Mod_DT does not update Mod_Client_DT or Mod_UTC_DT. Each of the three has its own
    ''' setter and its own notification.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(CType(m_Mod_DT, DateTime))
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue = True And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value.HasValue = True And m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue = True And m_Mod_DT.HasValue Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The value is held as the caller gives it. The setter does not convert it or relate it to
    ''' Mod_DT or Mod_UTC_DT.
    ''' </summary>
    Public Property Mod_Client_DT() As DateTime?
        Get
            If Not m_Mod_Client_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(CType(m_Mod_Client_DT, DateTime))
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue = True And Not m_Mod_Client_DT.HasValue Then
                m_Mod_Client_DT = value
                NotifyPropertyChanged("Mod_Client_DT")
            ElseIf Not value.HasValue = True And m_Mod_Client_DT.HasValue Then
                m_Mod_Client_DT = value
                NotifyPropertyChanged("Mod_Client_DT")
            ElseIf value.HasValue = True And m_Mod_Client_DT.HasValue Then
                If Not value.Equals(m_Mod_Client_DT) Then
                    m_Mod_Client_DT = value
                    NotifyPropertyChanged("Mod_Client_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter neither checks nor converts Kind, so the value is held exactly as the caller
    ''' supplies it.
    ''' </summary>
    Public Property Mod_UTC_DT() As DateTime?
        Get
            If Not m_Mod_UTC_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(CType(m_Mod_UTC_DT, DateTime))
            End If
        End Get
        Set(ByVal value As DateTime?)
            ' Because Equals ignores Kind, a Utc value set over an equal-tick Local value is not
            ' stored, so the field keeps the Local Kind.
            If value.HasValue = True And Not m_Mod_UTC_DT.HasValue Then
                m_Mod_UTC_DT = value
                NotifyPropertyChanged("Mod_UTC_DT")
            ElseIf Not value.HasValue = True And m_Mod_UTC_DT.HasValue Then
                m_Mod_UTC_DT = value
                NotifyPropertyChanged("Mod_UTC_DT")
            ElseIf value.HasValue = True And m_Mod_UTC_DT.HasValue Then
                If Not value.Equals(m_Mod_UTC_DT) Then
                    m_Mod_UTC_DT = value
                    NotifyPropertyChanged("Mod_UTC_DT")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the String pattern. The notification name must stay equal to the property name for
    ''' listeners that match on it.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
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
    ''' <summary>
    ''' Any non-empty string is accepted. The setter does not restrict the value to particular
    ''' letters, so "y", "Y" and "yes" are all stored as given.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the String pattern, and no length or format check is applied to the client text.
    ''' </summary>
    Public Property Client_TX() As String
        Get
            Return m_Client_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Client_TX) Then
                m_Client_TX = value
                NotifyPropertyChanged("Client_TX")
            ElseIf Not String.IsNullOrEmpty(m_Client_TX) And String.IsNullOrEmpty(value) Then
                m_Client_TX = value
                NotifyPropertyChanged("Client_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Client_TX) AndAlso Not value.Equals(m_Client_TX) Then
                m_Client_TX = value
                NotifyPropertyChanged("Client_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored as one string. Setting it has no effect on Client_TX, and setting Client_TX has no
    ''' effect on it.
    ''' </summary>
    Public Property Client_Address_TX() As String
        Get
            Return m_Client_Address_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Client_Address_TX) Then
                m_Client_Address_TX = value
                NotifyPropertyChanged("Client_Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_Client_Address_TX) And String.IsNullOrEmpty(value) Then
                m_Client_Address_TX = value
                NotifyPropertyChanged("Client_Address_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Client_Address_TX) AndAlso Not value.Equals(m_Client_Address_TX) Then
                m_Client_Address_TX = value
                NotifyPropertyChanged("Client_Address_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the Decimal? pattern. Because Decimal equality ignores scale, 3 and 3.0 count as the
    ''' same period id here.
    ''' </summary>
    Public Property time_period_id() As Decimal?
        Get
            If Not m_time_period_id.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_time_period_id, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And Not m_time_period_id.HasValue Then
                m_time_period_id = value
                NotifyPropertyChanged("time_period_id")
            ElseIf Not value.HasValue = True And m_time_period_id.HasValue Then
                m_time_period_id = value
                NotifyPropertyChanged("time_period_id")
            ElseIf value.HasValue = True And m_time_period_id.HasValue Then
                If Not value.Equals(m_time_period_id) Then
                    m_time_period_id = value
                    NotifyPropertyChanged("time_period_id")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the DateTime? pattern. It is set independently of Time_Period_Start_DT, and neither
    ''' setter checks the other's value.
    ''' </summary>
    Public Property Time_Period_End_DT() As DateTime?
        Get
            If Not m_Time_Period_End_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(CType(m_Time_Period_End_DT, DateTime))
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue = True And Not m_Time_Period_End_DT.HasValue Then
                m_Time_Period_End_DT = value
                NotifyPropertyChanged("Time_Period_End_DT")
            ElseIf Not value.HasValue = True And m_Time_Period_End_DT.HasValue Then
                m_Time_Period_End_DT = value
                NotifyPropertyChanged("Time_Period_End_DT")
            ElseIf value.HasValue = True And m_Time_Period_End_DT.HasValue Then
                If Not value.Equals(m_Time_Period_End_DT) Then
                    m_Time_Period_End_DT = value
                    NotifyPropertyChanged("Time_Period_End_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The start date is set on its own. Changing it raises only its own notification and leaves
    ''' Time_Period_End_DT unchanged.
    ''' </summary>
    Public Property Time_Period_Start_DT() As DateTime?
        Get
            If Not m_Time_Period_Start_DT.HasValue Then
                Return Nothing
            Else
                Return New DateTime?(CType(m_Time_Period_Start_DT, DateTime))
            End If
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue = True And Not m_Time_Period_Start_DT.HasValue Then
                m_Time_Period_Start_DT = value
                NotifyPropertyChanged("Time_Period_Start_DT")
            ElseIf Not value.HasValue = True And m_Time_Period_Start_DT.HasValue Then
                m_Time_Period_Start_DT = value
                NotifyPropertyChanged("Time_Period_Start_DT")
            ElseIf value.HasValue = True And m_Time_Period_Start_DT.HasValue Then
                If Not value.Equals(m_Time_Period_Start_DT) Then
                    m_Time_Period_Start_DT = value
                    NotifyPropertyChanged("Time_Period_Start_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty string is accepted. Setting Approved_YN does not change any other field or the
    ''' Original* baseline.
    ''' </summary>
    Public Property Approved_YN() As String
        Get
            Return m_Approved_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Approved_YN) Then
                m_Approved_YN = value
                NotifyPropertyChanged("Approved_YN")
            ElseIf Not String.IsNullOrEmpty(m_Approved_YN) And String.IsNullOrEmpty(value) Then
                m_Approved_YN = value
                NotifyPropertyChanged("Approved_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Approved_YN) AndAlso Not value.Equals(m_Approved_YN) Then
                m_Approved_YN = value
                NotifyPropertyChanged("Approved_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Held as Decimal?, so a fractional value such as 1.5 is stored as given. The setter does not
    ''' round the value or limit its range.
    ''' </summary>
    Public Property Punch_Day() As Decimal?
        Get
            If Not m_Punch_Day.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Punch_Day, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And Not m_Punch_Day.HasValue Then
                m_Punch_Day = value
                NotifyPropertyChanged("Punch_Day")
            ElseIf Not value.HasValue = True And m_Punch_Day.HasValue Then
                m_Punch_Day = value
                NotifyPropertyChanged("Punch_Day")
            ElseIf value.HasValue = True And m_Punch_Day.HasValue Then
                If Not value.Equals(m_Punch_Day) Then
                    m_Punch_Day = value
                    NotifyPropertyChanged("Punch_Day")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Not computed from Punch_DT here. Whatever the caller or DTO supplies is stored, subject only
    ''' to the Decimal? equality rule.
    ''' </summary>
    Public Property Punch_Week() As Decimal?
        Get
            If Not m_Punch_Week.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Punch_Week, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And Not m_Punch_Week.HasValue Then
                m_Punch_Week = value
                NotifyPropertyChanged("Punch_Week")
            ElseIf Not value.HasValue = True And m_Punch_Week.HasValue Then
                m_Punch_Week = value
                NotifyPropertyChanged("Punch_Week")
            ElseIf value.HasValue = True And m_Punch_Week.HasValue Then
                If Not value.Equals(m_Punch_Week) Then
                    m_Punch_Week = value
                    NotifyPropertyChanged("Punch_Week")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored independently of Punch_DT. A punch moved to another year through Punch_DT keeps its
    ''' old Punch_Year until this setter is called.
    ''' </summary>
    Public Property Punch_Year() As Decimal?
        Get
            If Not m_Punch_Year.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Punch_Year, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And Not m_Punch_Year.HasValue Then
                m_Punch_Year = value
                NotifyPropertyChanged("Punch_Year")
            ElseIf Not value.HasValue = True And m_Punch_Year.HasValue Then
                m_Punch_Year = value
                NotifyPropertyChanged("Punch_Year")
            ElseIf value.HasValue = True And m_Punch_Year.HasValue Then
                If Not value.Equals(m_Punch_Year) Then
                    m_Punch_Year = value
                    NotifyPropertyChanged("Punch_Year")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The numeric day of week and Punch_Text_Day_Of_Week are separate fields. Changing one does
    ''' not update the other.
    ''' </summary>
    Public Property Punch_Day_of_Week() As Decimal?
        Get
            If Not m_Punch_Day_of_Week.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(CType(m_Punch_Day_of_Week, Decimal))
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True And Not m_Punch_Day_of_Week.HasValue Then
                m_Punch_Day_of_Week = value
                NotifyPropertyChanged("Punch_Day_of_Week")
            ElseIf Not value.HasValue = True And m_Punch_Day_of_Week.HasValue Then
                m_Punch_Day_of_Week = value
                NotifyPropertyChanged("Punch_Day_of_Week")
            ElseIf value.HasValue = True And m_Punch_Day_of_Week.HasValue Then
                If Not value.Equals(m_Punch_Day_of_Week) Then
                    m_Punch_Day_of_Week = value
                    NotifyPropertyChanged("Punch_Day_of_Week")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the String pattern. For example, "Mon" over "MON" stores and notifies, while "" over
    ''' Nothing does nothing.
    ''' </summary>
    Public Property Punch_Text_Day_Of_Week() As String
        Get
            Return m_Punch_Text_Day_Of_Week
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Punch_Text_Day_Of_Week) Then
                m_Punch_Text_Day_Of_Week = value
                NotifyPropertyChanged("Punch_Text_Day_Of_Week")
            ElseIf Not String.IsNullOrEmpty(m_Punch_Text_Day_Of_Week) And String.IsNullOrEmpty(value) Then
                m_Punch_Text_Day_Of_Week = value
                NotifyPropertyChanged("Punch_Text_Day_Of_Week")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Punch_Text_Day_Of_Week) AndAlso Not value.Equals(m_Punch_Text_Day_Of_Week) Then
                m_Punch_Text_Day_Of_Week = value
                NotifyPropertyChanged("Punch_Text_Day_Of_Week")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the AcceptChanges baseline, not the BeginEdit snapshot.
    ''' Every one of them is Nothing until AcceptChanges has run.
    ''' </summary>
    Public ReadOnly Property OriginalPunch_ID() As Decimal?
        Get
            ' Assigning to the property name sets the value returned by the getter. The field is
            ' read directly, with no unwrapping step as in the data getters.
            OriginalPunch_ID = m_OrgPunch_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPunch_DT() As DateTime?
        Get
            OriginalPunch_DT = m_OrgPunch_DT
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Punch_CD() As String
        Get
            ' This returns the same string reference that Ref_Punch_CD held when AcceptChanges
            ' ran, and later edits replace the current reference rather than this one.
            OriginalRef_Punch_CD = m_OrgRef_Punch_CD
        End Get
    End Property
    Public ReadOnly Property OriginalUserID() As Decimal?
        Get
            OriginalUserID = m_OrgUserID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            ' Mod_DT's baseline moves only with AcceptChanges. A LoadDataFromDto call with Accept
            ' False leaves it as it was.
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_Client_DT() As DateTime?
        Get
            OriginalMod_Client_DT = m_OrgMod_Client_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_UTC_DT() As DateTime?
        Get
            OriginalMod_UTC_DT = m_OrgMod_UTC_DT
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            OriginalName_TX = m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalClient_TX() As String
        Get
            OriginalClient_TX = m_OrgClient_TX
        End Get
    End Property
    Public ReadOnly Property OriginalClient_Address_TX() As String
        Get
            OriginalClient_Address_TX = m_OrgClient_Address_TX
        End Get
    End Property
    Public ReadOnly Property Originaltime_period_id() As Decimal?
        Get
            ' The Original* property name keeps the same lowercase spelling as time_period_id.
            Originaltime_period_id = m_Orgtime_period_id
        End Get
    End Property
    Public ReadOnly Property OriginalTime_Period_End_DT() As DateTime?
        Get
            OriginalTime_Period_End_DT = m_OrgTime_Period_End_DT
        End Get
    End Property
    Public ReadOnly Property OriginalTime_Period_Start_DT() As DateTime?
        Get
            OriginalTime_Period_Start_DT = m_OrgTime_Period_Start_DT
        End Get
    End Property
    Public ReadOnly Property OriginalApproved_YN() As String
        Get
            OriginalApproved_YN = m_OrgApproved_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPunch_Day() As Decimal?
        Get
            ' Compare this with Punch_Day to see whether the value has changed since the last
            ' accept. Before any accept both the baseline and the comparison start from Nothing.
            OriginalPunch_Day = m_OrgPunch_Day
        End Get
    End Property
    Public ReadOnly Property OriginalPunch_Week() As Decimal?
        Get
            OriginalPunch_Week = m_OrgPunch_Week
        End Get
    End Property
    Public ReadOnly Property OriginalPunch_Year() As Decimal?
        Get
            OriginalPunch_Year = m_OrgPunch_Year
        End Get
    End Property
    Public ReadOnly Property OriginalPunch_Day_of_Week() As Decimal?
        Get
            OriginalPunch_Day_of_Week = m_OrgPunch_Day_of_Week
        End Get
    End Property
    Public ReadOnly Property OriginalPunch_Text_Day_Of_Week() As String
        Get
            ' This is the last baseline property. All 23 data fields have a matching Original*
            ' property.
            OriginalPunch_Text_Day_Of_Week = m_OrgPunch_Text_Day_Of_Week
        End Get
    End Property

    ''' <summary>
    ''' The key is Punch_ID, so a row without a Punch_ID yet has a Nothing key. GetClone copies
    ''' Punch_ID, so a clone reports the same key as its source.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Reads through the Punch_ID getter, so the key follows edits and CancelEdit restores.
            ' The empty Decimal? boxes to Nothing when no id is held.
            Return Punch_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts, so the loaded values become the Original* baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_PunchDates)
        ' Equivalent to LoadDataFromDto(dto, True). Callers that want to keep the previous
        ' baseline must call the two-argument form with False.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters, so each one that differs raises its change
    ''' notification and follows the setters' rules. For example, a "" from the DTO over a held
    ''' Nothing is not stored. dto must not be Nothing. m_Dto keeps a reference to this DTO until
    ''' GetDto replaces it.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_PunchDates, Accept As Boolean)
        ' Every assignment from here to EndDataLoad falls between this call and that one.
        StartDataLoad()
        ' Assigned before any field, so m_Dto already refers to this DTO while the setters below
        ' run.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the DTO as is, before any data field is set.
        Me.IsDeleted = dto.IsDeleted

        ' Each field goes through a separate setter call. For example, with 7 held and 7 in the
        ' DTO nothing is raised, while a DTO Nothing over a held 7 stores Nothing and notifies
        ' Punch_ID.
        Me.Punch_ID = dto.Punch_ID

        Me.Punch_DT = dto.Punch_DT

        ' A "" in the DTO over a held "X" is stored as "", because that is the non-empty-to-empty
        ' branch of the setter.
        Me.Ref_Punch_CD = dto.Ref_Punch_CD

        Me.UserID = dto.UserID

        Me.Creat_BY = dto.Creat_BY

        Me.Creat_DT = dto.Creat_DT

        Me.Mod_BY = dto.Mod_BY

        Me.Mod_DT = dto.Mod_DT

        Me.Mod_Client_DT = dto.Mod_Client_DT

        Me.Mod_UTC_DT = dto.Mod_UTC_DT

        Me.Name_TX = dto.Name_TX

        Me.Activ_YN = dto.Activ_YN

        Me.Client_TX = dto.Client_TX

        Me.Client_Address_TX = dto.Client_Address_TX

        Me.time_period_id = dto.time_period_id

        Me.Time_Period_End_DT = dto.Time_Period_End_DT

        Me.Time_Period_Start_DT = dto.Time_Period_Start_DT

        Me.Approved_YN = dto.Approved_YN

        Me.Punch_Day = dto.Punch_Day

        Me.Punch_Week = dto.Punch_Week

        Me.Punch_Year = dto.Punch_Year

        Me.Punch_Day_of_Week = dto.Punch_Day_of_Week

        ' This is the last of the 23 field assignments, taken in field declaration order.
        Me.Punch_Text_Day_Of_Week = dto.Punch_Text_Day_Of_Week
        ' EndDataLoad comes before AcceptChanges, so the baseline is taken only after every field
        ' has been loaded. With Accept False, the Original* values keep whatever they held before
        ' the load.
        Me.EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are loaded after this row's own fields and acceptance, whether or not Accept
        ' is set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and replaces m_Dto with it, so a DTO handed out earlier is no
    ''' longer the one held here.
    ''' </summary>
    Public Function GetDto() As dtoV_PunchDates
        ' Replacing m_Dto on each call means two calls return two different objects, even when
        ' nothing has changed in between.
        m_Dto = New dtoV_PunchDates
        ' DtoGUID and IsDeleted are copied before the status flags and the data fields.
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one status flag is set. An inserted row goes out with IsInserted, and HasChanges is
        ' left unset even if fields have changed since. A row that is neither inserted nor changed
        ' sets neither flag. IsDeleted is copied independently of both.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, so the DTO carries the current values. It does not
        ' carry the Original* baseline or the BeginEdit snapshot.
        m_Dto.Punch_ID = Me.Punch_ID
        m_Dto.Punch_DT = Me.Punch_DT
        ' Strings are copied as references, and "" and Nothing reach the DTO exactly as they are
        ' held.
        m_Dto.Ref_Punch_CD = Me.Ref_Punch_CD

        m_Dto.UserID = Me.UserID
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_Client_DT = Me.Mod_Client_DT
        m_Dto.Mod_UTC_DT = Me.Mod_UTC_DT
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Client_TX = Me.Client_TX
        m_Dto.Client_Address_TX = Me.Client_Address_TX
        ' The lowercase name is matched on the DTO side as well, so a rename must cover both
        ' types.
        m_Dto.time_period_id = Me.time_period_id

        m_Dto.Time_Period_End_DT = Me.Time_Period_End_DT
        m_Dto.Time_Period_Start_DT = Me.Time_Period_Start_DT
        m_Dto.Approved_YN = Me.Approved_YN
        m_Dto.Punch_Day = Me.Punch_Day
        m_Dto.Punch_Week = Me.Punch_Week
        m_Dto.Punch_Year = Me.Punch_Year
        m_Dto.Punch_Day_of_Week = Me.Punch_Day_of_Week
        m_Dto.Punch_Text_Day_Of_Week = Me.Punch_Text_Day_Of_Week
        ' Runs after every field is copied, when m_Dto already refers to the new DTO.
        GetChildDtos()
        ' This returns the same object now held in m_Dto, so a later GetDto call replaces that
        ' reference here but leaves the returned DTO with the caller.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Returns a new V_PunchDates with a fresh DtoGUID and the current field values, copied through
    ''' the setters. IsDeleted, ParentList, the Original* baseline and any edit snapshot are not
    ''' copied. The clone is built with New(), so LoadNew runs on it before the copy.
    ''' </summary>
    Public Function GetClone() As V_PunchDates
        ' The clone starts from whatever New() and LoadNew leave, so the setter rules below
        ' compare against that state, not against Nothing by default.
        Dim ClonedObject As New V_PunchDates
        ' A fresh Guid keeps the clone's DTO distinct from the source's when both are sent.
        ClonedObject.DtoGUID = System.Guid.NewGuid
        ' The copy goes through the setter, so it raises Punch_ID's notification on the clone when
        ' the value differs from what LoadNew left.
        ClonedObject.Punch_ID = Me.Punch_ID
        ClonedObject.Punch_DT = Me.Punch_DT
        ' Setter rules apply to the copy. If the source holds "" and the clone holds Nothing there
        ' after LoadNew, the clone keeps Nothing.
        ClonedObject.Ref_Punch_CD = Me.Ref_Punch_CD

        ClonedObject.UserID = Me.UserID
        ClonedObject.Creat_BY = Me.Creat_BY
        ClonedObject.Creat_DT = Me.Creat_DT
        ClonedObject.Mod_BY = Me.Mod_BY
        ClonedObject.Mod_DT = Me.Mod_DT
        ClonedObject.Mod_Client_DT = Me.Mod_Client_DT
        ClonedObject.Mod_UTC_DT = Me.Mod_UTC_DT
        ClonedObject.Name_TX = Me.Name_TX
        ClonedObject.Activ_YN = Me.Activ_YN
        ClonedObject.Client_TX = Me.Client_TX
        ClonedObject.Client_Address_TX = Me.Client_Address_TX
        ' Each of the 23 data fields is copied by one line. A new data property needs a line here
        ' too, or clones will lack it.
        ClonedObject.time_period_id = Me.time_period_id

        ClonedObject.Time_Period_End_DT = Me.Time_Period_End_DT
        ClonedObject.Time_Period_Start_DT = Me.Time_Period_Start_DT
        ClonedObject.Approved_YN = Me.Approved_YN
        ClonedObject.Punch_Day = Me.Punch_Day
        ClonedObject.Punch_Week = Me.Punch_Week
        ClonedObject.Punch_Year = Me.Punch_Year
        ClonedObject.Punch_Day_of_Week = Me.Punch_Day_of_Week
        ClonedObject.Punch_Text_Day_Of_Week = Me.Punch_Text_Day_Of_Week

        ' Assigning to the function name sets the return value. Nothing runs after it, so the
        ' clone is returned as built above.
        GetClone = ClonedObject
    End Function
End Class
