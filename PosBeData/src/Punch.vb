' Keeps one punch record's field values, raising a change notification only when a field really
' changes, and moves those values to and from the PosCommon.dtoPunch transfer object. Each field
' is held three times: the live value, an Old copy that BeginEdit takes and CancelEdit restores,
' and an Org copy that AcceptChanges takes and the Original* properties return. LoadDataFromDto
' pushes DTO values through the property setters between StartDataLoad and EndDataLoad and, by
' default, then accepts them as the baseline. GetDto goes the other way, building a fresh DTO
' flagged as inserted or changed. GetClone copies the live values into a new instance that gets
' its own DTO GUID.
Imports PosCommon

''' <summary>
''' m_Editing, m_NewObject, NotifyPropertyChanged, StartDataLoad, EndDataLoad, LoadNew, IsDeleted,
''' IsInserted, HasChanges and the child DTO calls are used here but not declared in this class, so
''' they come from GalriVik.BaseBizDataObject.
''' </summary>
Public Class Punch
    Inherits GalriVik.BaseBizDataObject

#Region " Private Data Members "

  ''' <summary>
  ''' Identity carried to and from the DTO. LoadDataFromDto copies it in and GetClone replaces it
  ''' with a new Guid. It has no Old or Org copy, so CancelEdit and AcceptChanges leave it alone.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Holds the DTO passed to LoadDataFromDto or the one GetDto last built. Each GetDto call
  ''' replaces it with a new instance.
  ''' </summary>
  Private m_Dto As PosCommon.dtoPunch
  ''' <summary>
  ''' Live values run from here through m_Ref_Punch_Type_Name_TX. The public setters write them only
  ''' on a real change. The full constructor and CancelEdit write them directly, so those writes
  ''' raise no notification.
  ''' </summary>
  Private m_Punch_ID As Nullable(Of Decimal)
  Private m_Punch_DT As Nullable(Of DateTime)
  Private m_Ref_Punch_CD As String
  Private m_UserID As Nullable(Of Decimal)
  Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Mod_DT As Nullable(Of DateTime)
  Private m_Mod_Client_DT As Nullable(Of DateTime)
  Private m_Mod_UTC_DT As Nullable(Of DateTime)
  Private m_Name_TX As String
  Private m_Activ_YN As String
  Private m_Client_TX As String
  Private m_Client_Address_TX As String
  Private m_time_period_id As Nullable(Of Decimal)
  Private m_Time_Period_End_DT As Nullable(Of DateTime)
  Private m_Time_Period_Start_DT As Nullable(Of DateTime)
  Private m_Approved_YN As String
  Private m_Change_From_ID As Nullable(Of Decimal)
  Private m_Pending_Deactivate_YN As String
  Private m_Change_To_ID As Nullable(Of Decimal)
  Private m_Ref_Punch_Type_CD As String
  Private m_Ref_Punch_Type_Name_TX As String

  ''' <summary>
  ''' Edit snapshot. BeginEdit copies every live field here when no edit is open, and CancelEdit
  ''' copies them back. Nothing else in this class reads these fields.
  ''' </summary>
  Private m_OldPunch_ID As Nullable(Of Decimal)
  Private m_OldPunch_DT As Nullable(Of DateTime)
  Private m_OldRef_Punch_CD As String
  Private m_OldUserID As Nullable(Of Decimal)
  Private m_OldCreat_BY As String
  Private m_OldCreat_DT As Nullable(Of DateTime)
  Private m_OldMod_BY As String
  Private m_OldMod_DT As Nullable(Of DateTime)
  Private m_OldMod_Client_DT As Nullable(Of DateTime)
  Private m_OldMod_UTC_DT As Nullable(Of DateTime)
  Private m_OldName_TX As String
  Private m_OldActiv_YN As String
  Private m_OldClient_TX As String
  Private m_OldClient_Address_TX As String
  Private m_Oldtime_period_id As Nullable(Of Decimal)
  Private m_OldTime_Period_End_DT As Nullable(Of DateTime)
  Private m_OldTime_Period_Start_DT As Nullable(Of DateTime)
  Private m_OldApproved_YN As String
  Private m_OldChange_From_ID As Nullable(Of Decimal)
  Private m_OldPending_Deactivate_YN As String
  Private m_OldChange_To_ID As Nullable(Of Decimal)
  Private m_OldRef_Punch_Type_CD As String
  Private m_OldRef_Punch_Type_Name_TX As String

  ''' <summary>
  ''' Accepted baseline. AcceptChanges copies every live field here and the Original* properties
  ''' return these values. The class sets them nowhere else, so after the full constructor they stay
  ''' Nothing until AcceptChanges runs.
  ''' </summary>
  Private m_OrgPunch_ID As Nullable(Of Decimal)
  Private m_OrgPunch_DT As Nullable(Of DateTime)
  Private m_OrgRef_Punch_CD As String
  Private m_OrgUserID As Nullable(Of Decimal)
  Private m_OrgCreat_BY As String
  Private m_OrgCreat_DT As Nullable(Of DateTime)
  Private m_OrgMod_BY As String
  Private m_OrgMod_DT As Nullable(Of DateTime)
  Private m_OrgMod_Client_DT As Nullable(Of DateTime)
  Private m_OrgMod_UTC_DT As Nullable(Of DateTime)
  Private m_OrgName_TX As String
  Private m_OrgActiv_YN As String
  Private m_OrgClient_TX As String
  Private m_OrgClient_Address_TX As String
  Private m_Orgtime_period_id As Nullable(Of Decimal)
  Private m_OrgTime_Period_End_DT As Nullable(Of DateTime)
  Private m_OrgTime_Period_Start_DT As Nullable(Of DateTime)
  Private m_OrgApproved_YN As String
  Private m_OrgChange_From_ID As Nullable(Of Decimal)
  Private m_OrgPending_Deactivate_YN As String
  Private m_OrgChange_To_ID As Nullable(Of Decimal)
  Private m_OrgRef_Punch_Type_CD As String
  Private m_OrgRef_Punch_Type_Name_TX As String

  ''' <summary>
  ''' Friend, so code in the same assembly can reach it directly as well as through ParentList.
  ''' CancelEdit reads it to remove a new object from its list. Nothing means there is no list to
  ''' update.
  ''' </summary>
  Friend m_ParentList As PunchCollection

#End Region


#Region "ctors"

  ''' <summary>
  ''' Runs the base constructor and then LoadNew. The full constructor below does not call LoadNew.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Stores each argument straight into its live field, bypassing the setters. No change
  ''' notifications fire, and empty strings are kept exactly as passed rather than folded together
  ''' with Nothing. The Old and Org copies stay Nothing until BeginEdit or AcceptChanges runs.
  ''' </summary>
  Public Sub New( _
          ByVal nPunch_ID As Nullable(Of Decimal), _
          ByVal nPunch_DT As Nullable(Of DateTime), _
          ByVal nRef_Punch_CD As String, _
          ByVal nUserID As Nullable(Of Decimal), _
          ByVal nCreat_BY As String, _
          ByVal nCreat_DT As Nullable(Of DateTime), _
          ByVal nMod_BY As String, _
          ByVal nMod_DT As Nullable(Of DateTime), _
          ByVal nMod_Client_DT As Nullable(Of DateTime), _
          ByVal nMod_UTC_DT As Nullable(Of DateTime), _
          ByVal nName_TX As String, _
          ByVal nActiv_YN As String, _
          ByVal nClient_TX As String, _
          ByVal nClient_Address_TX As String, _
          ByVal ntime_period_id As Nullable(Of Decimal), _
          ByVal nTime_Period_End_DT As Nullable(Of DateTime), _
          ByVal nTime_Period_Start_DT As Nullable(Of DateTime), _
          ByVal nApproved_YN As String, _
          ByVal nChange_From_ID As Nullable(Of Decimal), _
          ByVal nPending_Deactivate_YN As String, _
          ByVal nChange_To_ID As Nullable(Of Decimal), _
          ByVal nRef_Punch_Type_CD As String, _
          ByVal nRef_Punch_Type_Name_TX As String)
    MyBase.New()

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
    m_Change_From_ID = nChange_From_ID
    m_Pending_Deactivate_YN = nPending_Deactivate_YN
    m_Change_To_ID = nChange_To_ID
    m_Ref_Punch_Type_CD = nRef_Punch_Type_CD
    m_Ref_Punch_Type_Name_TX = nRef_Punch_Type_Name_TX
  End Sub

#End Region


#Region "Public Properties"

  ''' <summary>
  ''' Reads and writes the same reference as the Friend field m_ParentList. The setter raises no
  ''' change notification.
  ''' </summary>
  Public Property ParentList() As PunchCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As PunchCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Makes the live values the new baseline by copying each into its Org field before the base
  ''' AcceptChanges runs. For example, Name_TX loaded as "A", then set to "B", then AcceptChanges:
  ''' OriginalName_TX now returns "B". The Old edit snapshot is not touched, so a later CancelEdit
  ''' during an open edit still restores the BeginEdit values.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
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
    m_OrgChange_From_ID = m_Change_From_ID
    m_OrgPending_Deactivate_YN = m_Pending_Deactivate_YN
    m_OrgChange_To_ID = m_Change_To_ID
    m_OrgRef_Punch_Type_CD = m_Ref_Punch_Type_CD
    m_OrgRef_Punch_Type_Name_TX = m_Ref_Punch_Type_Name_TX
    ' Called last, once every Org field already holds its live value.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Snapshots the live values only when no edit is open, so a repeated BeginEdit keeps the first
  ''' snapshot. For example, with Name_TX "A": BeginEdit, set "B", BeginEdit again, CancelEdit
  ''' restores "A", not "B". The Org baseline is untouched.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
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
      m_OldChange_From_ID = m_Change_From_ID
      m_OldPending_Deactivate_YN = m_Pending_Deactivate_YN
      m_OldChange_To_ID = m_Change_To_ID
      m_OldRef_Punch_Type_CD = m_Ref_Punch_Type_CD
      m_OldRef_Punch_Type_Name_TX = m_Ref_Punch_Type_Name_TX
    End If
    ' Set even when an edit was already open, which is what makes repeat calls leave the snapshot
    ' intact.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' When an edit is open, restores the BeginEdit snapshot by writing the fields directly. No
  ''' property-changed notification fires for the rolled-back values. When no edit is open, the
  ''' fields stay as they are.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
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
      m_Change_From_ID = m_OldChange_From_ID
      m_Pending_Deactivate_YN = m_OldPending_Deactivate_YN
      m_Change_To_ID = m_OldChange_To_ID
      m_Ref_Punch_Type_CD = m_OldRef_Punch_Type_CD
      m_Ref_Punch_Type_Name_TX = m_OldRef_Punch_Type_Name_TX
    End If
    ' This step does not depend on m_Editing. A new object that has a parent list is removed from
    ' it on every CancelEdit, even without a BeginEdit before it. Both operands are plain field
    ' reads, so evaluating both with And has no side effect.
    If m_NewObject And (m_ParentList IsNot Nothing) Then
      m_ParentList.Remove(Me)
    End If
    ' Closes the edit so the next BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub

  ''' <summary>
  ''' Plain property with no change check and no notification. Assigning it is not tracked by the
  ''' Old or Org copies.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' Rule shared by every Nullable setter in this class. It writes and raises NotifyPropertyChanged
  ''' only for Nothing to value, value to Nothing, or value to a different value. Nothing over
  ''' Nothing and equal values do nothing. Equality uses Nullable.Equals, so for Decimal 5.0 and
  ''' 5.00 are equal and setting one over the other raises nothing.
  ''' </summary>
  Public Property Punch_ID() As Nullable(Of Decimal)
    Get
      ' Returns the stored Nullable as is, which is Nothing when unset.
      If m_Punch_ID Is Nothing Then Return Nothing
      Return m_Punch_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value IsNot Nothing) And (m_Punch_ID Is Nothing) Then
        m_Punch_ID = value
        NotifyPropertyChanged("Punch_ID")
      ElseIf (m_Punch_ID IsNot Nothing) And (value Is Nothing) Then
        m_Punch_ID = value
        NotifyPropertyChanged("Punch_ID")
      ElseIf (value IsNot Nothing) AndAlso (m_Punch_ID IsNot Nothing) AndAlso (Not value.Equals(m_Punch_ID)) Then
        m_Punch_ID = value
        NotifyPropertyChanged("Punch_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same rules as Punch_ID. DateTime equality compares ticks and ignores Kind, so the same clock
  ''' time with a different Kind counts as unchanged and raises nothing.
  ''' </summary>
  Public Property Punch_DT() As Nullable(Of DateTime)
    Get
      If m_Punch_DT Is Nothing Then Return Nothing
      Return m_Punch_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Punch_DT Is Nothing) Then
        m_Punch_DT = value
        NotifyPropertyChanged("Punch_DT")
      ElseIf (m_Punch_DT IsNot Nothing) And (value Is Nothing) Then
        m_Punch_DT = value
        NotifyPropertyChanged("Punch_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Punch_DT IsNot Nothing) AndAlso (Not value.Equals(m_Punch_DT)) Then
        m_Punch_DT = value
        NotifyPropertyChanged("Punch_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Rule shared by every String setter in this class: Nothing and "" count as the same empty
  ''' state. It writes and notifies for empty to text, text to empty, or text to different text.
  ''' String.Equals is ordinal and case-sensitive, so "a" to "A" is a change. Setting "" over
  ''' Nothing, or Nothing over "", matches no branch, so the field keeps its old empty form.
  ''' </summary>
  Public Property Ref_Punch_CD() As String
    Get
      Return m_Ref_Punch_CD
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Punch_CD)) Then
        m_Ref_Punch_CD = value
        NotifyPropertyChanged("Ref_Punch_CD")
      ElseIf (Not String.IsNullOrEmpty(m_Ref_Punch_CD)) And (String.IsNullOrEmpty(value)) Then
        m_Ref_Punch_CD = value
        NotifyPropertyChanged("Ref_Punch_CD")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Punch_CD)) AndAlso Not value.Equals(m_Ref_Punch_CD) Then
        m_Ref_Punch_CD = value
        NotifyPropertyChanged("Ref_Punch_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of Decimal) rules as Punch_ID. Clearing a set value to Nothing raises exactly
  ''' one notification.
  ''' </summary>
  Public Property UserID() As Nullable(Of Decimal)
    Get
      If m_UserID Is Nothing Then Return Nothing
      Return m_UserID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value IsNot Nothing) And (m_UserID Is Nothing) Then
        m_UserID = value
        NotifyPropertyChanged("UserID")
      ElseIf (m_UserID IsNot Nothing) And (value Is Nothing) Then
        m_UserID = value
        NotifyPropertyChanged("UserID")
      ElseIf (value IsNot Nothing) AndAlso (m_UserID IsNot Nothing) AndAlso (Not value.Equals(m_UserID)) Then
        m_UserID = value
        NotifyPropertyChanged("UserID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules. For example, with the field "" and the new value Nothing: the first branch
  ''' fails because the value is empty, the second and third because the field is empty, so "" is
  ''' kept and nothing is raised.
  ''' </summary>
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Creat_BY)) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And (String.IsNullOrEmpty(value)) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso Not value.Equals(m_Creat_BY) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of DateTime) rules as Punch_DT.
  ''' </summary>
  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      If m_Creat_DT Is Nothing Then Return Nothing
      Return m_Creat_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Creat_DT Is Nothing) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (m_Creat_DT IsNot Nothing) And (value Is Nothing) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Creat_DT IsNot Nothing) AndAlso (Not value.Equals(m_Creat_DT)) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules. Assigning "abc" when the field already holds "abc" reaches the third
  ''' branch, where Equals is True, so no write and no notification happen.
  ''' </summary>
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Mod_BY)) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And (String.IsNullOrEmpty(value)) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso Not value.Equals(m_Mod_BY) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of DateTime) rules. The value is stored as given, with no time-zone conversion
  ''' here.
  ''' </summary>
  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      If m_Mod_DT Is Nothing Then Return Nothing
      Return m_Mod_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Mod_DT Is Nothing) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (m_Mod_DT IsNot Nothing) And (value Is Nothing) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Mod_DT IsNot Nothing) AndAlso (Not value.Equals(m_Mod_DT)) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of DateTime) rules as Mod_DT. It is stored independently of Mod_DT and
  ''' Mod_UTC_DT, and nothing here keeps them consistent.
  ''' </summary>
  Public Property Mod_Client_DT() As Nullable(Of DateTime)
    Get
      If m_Mod_Client_DT Is Nothing Then Return Nothing
      Return m_Mod_Client_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Mod_Client_DT Is Nothing) Then
        m_Mod_Client_DT = value
        NotifyPropertyChanged("Mod_Client_DT")
      ElseIf (m_Mod_Client_DT IsNot Nothing) And (value Is Nothing) Then
        m_Mod_Client_DT = value
        NotifyPropertyChanged("Mod_Client_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Mod_Client_DT IsNot Nothing) AndAlso (Not value.Equals(m_Mod_Client_DT)) Then
        m_Mod_Client_DT = value
        NotifyPropertyChanged("Mod_Client_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of DateTime) rules. The setter does not check or change the DateTime Kind, so a
  ''' value is not converted to UTC here.
  ''' </summary>
  Public Property Mod_UTC_DT() As Nullable(Of DateTime)
    Get
      If m_Mod_UTC_DT Is Nothing Then Return Nothing
      Return m_Mod_UTC_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Mod_UTC_DT Is Nothing) Then
        m_Mod_UTC_DT = value
        NotifyPropertyChanged("Mod_UTC_DT")
      ElseIf (m_Mod_UTC_DT IsNot Nothing) And (value Is Nothing) Then
        m_Mod_UTC_DT = value
        NotifyPropertyChanged("Mod_UTC_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Mod_UTC_DT IsNot Nothing) AndAlso (Not value.Equals(m_Mod_UTC_DT)) Then
        m_Mod_UTC_DT = value
        NotifyPropertyChanged("Mod_UTC_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules. IsNullOrEmpty does not treat whitespace as empty, so " " over Nothing is
  ''' written and notified like any other text.
  ''' </summary>
  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
        m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(value)) Then
        m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso Not value.Equals(m_Name_TX) Then
        m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules. Any text is accepted; the setter does not limit the value to a fixed set.
  ''' </summary>
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso Not value.Equals(m_Activ_YN) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules as the other text fields.
  ''' </summary>
  Public Property Client_TX() As String
    Get
      Return m_Client_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Client_TX)) Then
        m_Client_TX = value
        NotifyPropertyChanged("Client_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Client_TX)) And (String.IsNullOrEmpty(value)) Then
        m_Client_TX = value
        NotifyPropertyChanged("Client_TX")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Client_TX)) AndAlso Not value.Equals(m_Client_TX) Then
        m_Client_TX = value
        NotifyPropertyChanged("Client_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules. Only null or zero-length counts as empty, and the value is stored without
  ''' trimming.
  ''' </summary>
  Public Property Client_Address_TX() As String
    Get
      Return m_Client_Address_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Client_Address_TX)) Then
        m_Client_Address_TX = value
        NotifyPropertyChanged("Client_Address_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Client_Address_TX)) And (String.IsNullOrEmpty(value)) Then
        m_Client_Address_TX = value
        NotifyPropertyChanged("Client_Address_TX")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Client_Address_TX)) AndAlso Not value.Equals(m_Client_Address_TX) Then
        m_Client_Address_TX = value
        NotifyPropertyChanged("Client_Address_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of Decimal) rules as Punch_ID.
  ''' </summary>
  Public Property time_period_id() As Nullable(Of Decimal)
    Get
      If m_time_period_id Is Nothing Then Return Nothing
      Return m_time_period_id
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value IsNot Nothing) And (m_time_period_id Is Nothing) Then
        m_time_period_id = value
        NotifyPropertyChanged("time_period_id")
      ElseIf (m_time_period_id IsNot Nothing) And (value Is Nothing) Then
        m_time_period_id = value
        NotifyPropertyChanged("time_period_id")
      ElseIf (value IsNot Nothing) AndAlso (m_time_period_id IsNot Nothing) AndAlso (Not value.Equals(m_time_period_id)) Then
        m_time_period_id = value
        NotifyPropertyChanged("time_period_id")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of DateTime) rules. It is stored independently of Time_Period_Start_DT, and no
  ''' check here keeps the end at or after the start.
  ''' </summary>
  Public Property Time_Period_End_DT() As Nullable(Of DateTime)
    Get
      If m_Time_Period_End_DT Is Nothing Then Return Nothing
      Return m_Time_Period_End_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Time_Period_End_DT Is Nothing) Then
        m_Time_Period_End_DT = value
        NotifyPropertyChanged("Time_Period_End_DT")
      ElseIf (m_Time_Period_End_DT IsNot Nothing) And (value Is Nothing) Then
        m_Time_Period_End_DT = value
        NotifyPropertyChanged("Time_Period_End_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Time_Period_End_DT IsNot Nothing) AndAlso (Not value.Equals(m_Time_Period_End_DT)) Then
        m_Time_Period_End_DT = value
        NotifyPropertyChanged("Time_Period_End_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of DateTime) rules as Time_Period_End_DT. Both bounds can be set in either
  ''' order.
  ''' </summary>
  Public Property Time_Period_Start_DT() As Nullable(Of DateTime)
    Get
      If m_Time_Period_Start_DT Is Nothing Then Return Nothing
      Return m_Time_Period_Start_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value IsNot Nothing) And (m_Time_Period_Start_DT Is Nothing) Then
        m_Time_Period_Start_DT = value
        NotifyPropertyChanged("Time_Period_Start_DT")
      ElseIf (m_Time_Period_Start_DT IsNot Nothing) And (value Is Nothing) Then
        m_Time_Period_Start_DT = value
        NotifyPropertyChanged("Time_Period_Start_DT")
      ElseIf (value IsNot Nothing) AndAlso (m_Time_Period_Start_DT IsNot Nothing) AndAlso (Not value.Equals(m_Time_Period_Start_DT)) Then
        m_Time_Period_Start_DT = value
        NotifyPropertyChanged("Time_Period_Start_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules. Any text is accepted here.
  ''' </summary>
  Public Property Approved_YN() As String
    Get
      Return m_Approved_YN
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Approved_YN)) Then
        m_Approved_YN = value
        NotifyPropertyChanged("Approved_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Approved_YN)) And (String.IsNullOrEmpty(value)) Then
        m_Approved_YN = value
        NotifyPropertyChanged("Approved_YN")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Approved_YN)) AndAlso Not value.Equals(m_Approved_YN) Then
        m_Approved_YN = value
        NotifyPropertyChanged("Approved_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of Decimal) rules. It is stored independently of Change_To_ID.
  ''' </summary>
  Public Property Change_From_ID() As Nullable(Of Decimal)
    Get
      If m_Change_From_ID Is Nothing Then Return Nothing
      Return m_Change_From_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value IsNot Nothing) And (m_Change_From_ID Is Nothing) Then
        m_Change_From_ID = value
        NotifyPropertyChanged("Change_From_ID")
      ElseIf (m_Change_From_ID IsNot Nothing) And (value Is Nothing) Then
        m_Change_From_ID = value
        NotifyPropertyChanged("Change_From_ID")
      ElseIf (value IsNot Nothing) AndAlso (m_Change_From_ID IsNot Nothing) AndAlso (Not value.Equals(m_Change_From_ID)) Then
        m_Change_From_ID = value
        NotifyPropertyChanged("Change_From_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules as Approved_YN.
  ''' </summary>
  Public Property Pending_Deactivate_YN() As String
    Get
      Return m_Pending_Deactivate_YN
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Pending_Deactivate_YN)) Then
        m_Pending_Deactivate_YN = value
        NotifyPropertyChanged("Pending_Deactivate_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Pending_Deactivate_YN)) And (String.IsNullOrEmpty(value)) Then
        m_Pending_Deactivate_YN = value
        NotifyPropertyChanged("Pending_Deactivate_YN")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Pending_Deactivate_YN)) AndAlso Not value.Equals(m_Pending_Deactivate_YN) Then
        m_Pending_Deactivate_YN = value
        NotifyPropertyChanged("Pending_Deactivate_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same Nullable(Of Decimal) rules as Change_From_ID.
  ''' </summary>
  Public Property Change_To_ID() As Nullable(Of Decimal)
    Get
      If m_Change_To_ID Is Nothing Then Return Nothing
      Return m_Change_To_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value IsNot Nothing) And (m_Change_To_ID Is Nothing) Then
        m_Change_To_ID = value
        NotifyPropertyChanged("Change_To_ID")
      ElseIf (m_Change_To_ID IsNot Nothing) And (value Is Nothing) Then
        m_Change_To_ID = value
        NotifyPropertyChanged("Change_To_ID")
      ElseIf (value IsNot Nothing) AndAlso (m_Change_To_ID IsNot Nothing) AndAlso (Not value.Equals(m_Change_To_ID)) Then
        m_Change_To_ID = value
        NotifyPropertyChanged("Change_To_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules. It is stored independently of Ref_Punch_Type_Name_TX, and nothing here
  ''' keeps the code and name in step.
  ''' </summary>
  Public Property Ref_Punch_Type_CD() As String
    Get
      Return m_Ref_Punch_Type_CD
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Punch_Type_CD)) Then
        m_Ref_Punch_Type_CD = value
        NotifyPropertyChanged("Ref_Punch_Type_CD")
      ElseIf (Not String.IsNullOrEmpty(m_Ref_Punch_Type_CD)) And (String.IsNullOrEmpty(value)) Then
        m_Ref_Punch_Type_CD = value
        NotifyPropertyChanged("Ref_Punch_Type_CD")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Punch_Type_CD)) AndAlso Not value.Equals(m_Ref_Punch_Type_CD) Then
        m_Ref_Punch_Type_CD = value
        NotifyPropertyChanged("Ref_Punch_Type_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same String rules as Ref_Punch_Type_CD.
  ''' </summary>
  Public Property Ref_Punch_Type_Name_TX() As String
    Get
      Return m_Ref_Punch_Type_Name_TX
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX)) Then
        m_Ref_Punch_Type_Name_TX = value
        NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX)) And (String.IsNullOrEmpty(value)) Then
        m_Ref_Punch_Type_Name_TX = value
        NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Punch_Type_Name_TX)) AndAlso Not value.Equals(m_Ref_Punch_Type_Name_TX) Then
        m_Ref_Punch_Type_Name_TX = value
        NotifyPropertyChanged("Ref_Punch_Type_Name_TX")
      End If
    End Set
  End Property


  ''' <summary>
  ''' The Original* properties return the Org baseline set by AcceptChanges, not the BeginEdit
  ''' snapshot. They do not change during an edit or on CancelEdit, only on the next AcceptChanges.
  ''' </summary>
  Public ReadOnly Property OriginalPunch_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgPunch_ID
    End Get
  End Property

  Public ReadOnly Property OriginalPunch_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgPunch_DT
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Punch_CD() As String
    Get
      Return m_OrgRef_Punch_CD
    End Get
  End Property

  Public ReadOnly Property OriginalUserID() As Nullable(Of Decimal)
    Get
      Return m_OrgUserID
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

  Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgMod_DT
    End Get
  End Property

  Public ReadOnly Property OriginalMod_Client_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgMod_Client_DT
    End Get
  End Property

  Public ReadOnly Property OriginalMod_UTC_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgMod_UTC_DT
    End Get
  End Property

  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property

  Public ReadOnly Property OriginalClient_TX() As String
    Get
      Return m_OrgClient_TX
    End Get
  End Property

  Public ReadOnly Property OriginalClient_Address_TX() As String
    Get
      Return m_OrgClient_Address_TX
    End Get
  End Property

  Public ReadOnly Property Originaltime_period_id() As Nullable(Of Decimal)
    Get
      Return m_Orgtime_period_id
    End Get
  End Property

  Public ReadOnly Property OriginalTime_Period_End_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgTime_Period_End_DT
    End Get
  End Property

  Public ReadOnly Property OriginalTime_Period_Start_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgTime_Period_Start_DT
    End Get
  End Property

  Public ReadOnly Property OriginalApproved_YN() As String
    Get
      Return m_OrgApproved_YN
    End Get
  End Property

  Public ReadOnly Property OriginalChange_From_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgChange_From_ID
    End Get
  End Property

  Public ReadOnly Property OriginalPending_Deactivate_YN() As String
    Get
      Return m_OrgPending_Deactivate_YN
    End Get
  End Property

  Public ReadOnly Property OriginalChange_To_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgChange_To_ID
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Punch_Type_CD() As String
    Get
      Return m_OrgRef_Punch_Type_CD
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Punch_Type_Name_TX() As String
    Get
      Return m_OrgRef_Punch_Type_Name_TX
    End Get
  End Property


  ''' <summary>
  ''' Returns Punch_ID boxed as Object. An unset ID yields Nothing, and a set one yields a boxed
  ''' Decimal, because boxing a Nullable with a value boxes the underlying type.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Punch_ID
    End Get
  End Property


#End Region


#Region " Public Methods "

  ''' <summary>
  ''' Loads and accepts in one call by passing Accept = True.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoPunch)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Pushes each DTO value through the property setters, so the change rules apply. An empty DTO
  ''' string never replaces a Nothing field, and a value equal to the current one raises nothing.
  ''' dto must not be Nothing: the first read of dto.DtoGUID would throw after StartDataLoad has run
  ''' but before any field changes, and EndDataLoad would then be skipped.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoPunch, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto

    ' DtoGUID and IsDeleted come first. Neither has an Old or Org copy in this class.
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Punch_ID = dto.Punch_ID
    Punch_DT = dto.Punch_DT
    Ref_Punch_CD = dto.Ref_Punch_CD
    UserID = dto.UserID
    Creat_BY = dto.Creat_BY
    Creat_DT = dto.Creat_DT
    Mod_BY = dto.Mod_BY
    Mod_DT = dto.Mod_DT
    Mod_Client_DT = dto.Mod_Client_DT
    Mod_UTC_DT = dto.Mod_UTC_DT
    Name_TX = dto.Name_TX
    Activ_YN = dto.Activ_YN
    Client_TX = dto.Client_TX
    Client_Address_TX = dto.Client_Address_TX
    time_period_id = dto.time_period_id
    Time_Period_End_DT = dto.Time_Period_End_DT
    Time_Period_Start_DT = dto.Time_Period_Start_DT
    Approved_YN = dto.Approved_YN
    Change_From_ID = dto.Change_From_ID
    Pending_Deactivate_YN = dto.Pending_Deactivate_YN
    Change_To_ID = dto.Change_To_ID
    Ref_Punch_Type_CD = dto.Ref_Punch_Type_CD
    Ref_Punch_Type_Name_TX = dto.Ref_Punch_Type_Name_TX

    ' Closes the load bracket before AcceptChanges, so the baseline is taken only after loading
    ' has ended.
    EndDataLoad()
    ' With Accept False the loaded values stay pending against the previous baseline. For example,
    ' with Name_TX accepted as "A" and the DTO holding "B", OriginalName_TX still returns "A".
    If Accept Then
      AcceptChanges()
    End If

    ' Runs on every load, after the optional accept, whatever Accept is.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new DTO on each call and stores it in m_Dto, so a DTO returned earlier is not updated
  ''' by later calls. Values are read through the getters, so uncommitted edits made inside
  ''' BeginEdit are included.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoPunch
    m_Dto = New PosCommon.dtoPunch

    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence. An inserted object that also has changes gets only IsInserted
    ' set to True here. An object that is neither inserted nor changed gets neither flag set here.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If

    m_Dto.Punch_ID = Punch_ID
    m_Dto.Punch_DT = Punch_DT
    m_Dto.Ref_Punch_CD = Ref_Punch_CD
    m_Dto.UserID = UserID
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_Client_DT = Mod_Client_DT
    m_Dto.Mod_UTC_DT = Mod_UTC_DT
    m_Dto.Name_TX = Name_TX
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Client_TX = Client_TX
    m_Dto.Client_Address_TX = Client_Address_TX
    m_Dto.time_period_id = time_period_id
    m_Dto.Time_Period_End_DT = Time_Period_End_DT
    m_Dto.Time_Period_Start_DT = Time_Period_Start_DT
    m_Dto.Approved_YN = Approved_YN
    m_Dto.Change_From_ID = Change_From_ID
    m_Dto.Pending_Deactivate_YN = Pending_Deactivate_YN
    m_Dto.Change_To_ID = Change_To_ID
    m_Dto.Ref_Punch_Type_CD = Ref_Punch_Type_CD
    m_Dto.Ref_Punch_Type_Name_TX = Ref_Punch_Type_Name_TX

    ' Called only after m_Dto already holds the new, filled DTO.
    GetChildDtos()

    Return m_Dto
  End Function

  ''' <summary>
  ''' Creates the copy with the parameterless constructor, so LoadNew runs, and gives it a new
  ''' DtoGUID. It then copies each live value through the setters. Punch_ID is copied too, so the
  ''' clone reports the same PkId. IsDeleted, ParentList, the Org baseline and any edit snapshot are
  ''' not copied, and this method does not call AcceptChanges on the clone.
  ''' </summary>
  Public Function GetClone() As Punch
    Dim aCloned As New Punch()

    aCloned.DtoGUID = System.Guid.NewGuid

    ' Because the copy goes through the clone's setters, an empty-string source value does not
    ' replace a Nothing already in the clone, and equal values raise no notification on it.
    aCloned.Punch_ID = Me.Punch_ID
    aCloned.Punch_DT = Me.Punch_DT
    aCloned.Ref_Punch_CD = Me.Ref_Punch_CD
    aCloned.UserID = Me.UserID
    aCloned.Creat_BY = Me.Creat_BY
    aCloned.Creat_DT = Me.Creat_DT
    aCloned.Mod_BY = Me.Mod_BY
    aCloned.Mod_DT = Me.Mod_DT
    aCloned.Mod_Client_DT = Me.Mod_Client_DT
    aCloned.Mod_UTC_DT = Me.Mod_UTC_DT
    aCloned.Name_TX = Me.Name_TX
    aCloned.Activ_YN = Me.Activ_YN
    aCloned.Client_TX = Me.Client_TX
    aCloned.Client_Address_TX = Me.Client_Address_TX
    aCloned.time_period_id = Me.time_period_id
    aCloned.Time_Period_End_DT = Me.Time_Period_End_DT
    aCloned.Time_Period_Start_DT = Me.Time_Period_Start_DT
    aCloned.Approved_YN = Me.Approved_YN
    aCloned.Change_From_ID = Me.Change_From_ID
    aCloned.Pending_Deactivate_YN = Me.Pending_Deactivate_YN
    aCloned.Change_To_ID = Me.Change_To_ID
    aCloned.Ref_Punch_Type_CD = Me.Ref_Punch_Type_CD
    aCloned.Ref_Punch_Type_Name_TX = Me.Ref_Punch_Type_Name_TX

    Return aCloned
  End Function
#End Region

End Class
