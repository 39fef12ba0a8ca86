' Holds one time period record (start and end times, user ID, hours, audit stamps and several
' string fields) as a bindable business object that keeps three copies of every value. The current
' fields are what the properties read and write, an edit snapshot is taken by BeginEdit and
' restored by CancelEdit, and an accepted baseline is set by AcceptChanges and read through the
' Original properties. Data comes in through LoadDataFromDto, which routes each dto value through
' the property setters and then optionally accepts it. Data goes out through GetDto, which builds
' a fresh dtoTimePeriod from the current values plus insert or change flags. Setters raise
' NotifyPropertyChanged only when the stored value really differs, with Nothing and empty strings
' counted as equal.
Imports PosCommon

Public Class TimePeriod
  Inherits GalriVik.BaseBizDataObject

#Region " Class Members "
  ''' <summary>
  ''' Identifier carried to and from the dto; GetClone gives each clone a newly generated one
  ''' instead of copying this one.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Last dto loaded by LoadDataFromDto or built by GetDto; GetDto replaces it on every call rather
  ''' than updating it.
  ''' </summary>
  Private m_Dto As dtoTimePeriod
  ''' <summary>
  ''' Current values, read and written by the public properties and copied into the two snapshot
  ''' sets below.
  ''' </summary>
  Dim m_Time_Period_ID As Nullable(Of Decimal)
  Dim m_Start_DT As Nullable(Of DateTime)
  Dim m_End_DT As Nullable(Of DateTime)
  Dim m_UserID As Nullable(Of Decimal)
  Dim m_Creat_DT As Nullable(Of DateTime)
  Dim m_Creat_BY As String
  Dim m_Mod_DT As Nullable(Of DateTime)
  Dim m_Mod_BY As String
  Dim m_Activ_YN As String
  Dim m_Closed_YN As String
  Dim m_Hours_NR As Nullable(Of Decimal)
  Dim m_Sent_To_Accounting_YN As String

  ''' <summary>
  ''' Edit snapshot: filled by the first BeginEdit of an edit and copied back by CancelEdit.
  ''' </summary>
  Dim m_OldTime_Period_ID As Nullable(Of Decimal)
  Dim m_OldStart_DT As Nullable(Of DateTime)
  Dim m_OldEnd_DT As Nullable(Of DateTime)
  Dim m_OldUserID As Nullable(Of Decimal)
  Dim m_OldCreat_DT As Nullable(Of DateTime)
  Dim m_OldCreat_BY As String
  Dim m_OldMod_DT As Nullable(Of DateTime)
  Dim m_OldMod_BY As String
  Dim m_OldActiv_YN As String
  Dim m_OldClosed_YN As String
  Dim m_OldHours_NR As Nullable(Of Decimal)
  Dim m_OldSent_To_Accounting_YN As String

  ''' <summary>
  ''' Accepted baseline: written only by AcceptChanges and exposed unchanged by the Original
  ''' properties, so it stays Nothing until the first accept.
  ''' </summary>
  Dim m_OrgTime_Period_ID As Nullable(Of Decimal)
  Dim m_OrgStart_DT As Nullable(Of DateTime)
  Dim m_OrgEnd_DT As Nullable(Of DateTime)
  Dim m_OrgUserID As Nullable(Of Decimal)
  Dim m_OrgCreat_DT As Nullable(Of DateTime)
  Dim m_OrgCreat_BY As String
  Dim m_OrgMod_DT As Nullable(Of DateTime)
  Dim m_OrgMod_BY As String
  Dim m_OrgActiv_YN As String
  Dim m_OrgClosed_YN As String
  Dim m_OrgHours_NR As Nullable(Of Decimal)
  Dim m_OrgSent_To_Accounting_YN As String


  ''' <summary>
  ''' Collection this object belongs to; CancelEdit removes a new object from it. It is Friend as
  ''' well as exposed through ParentList, so code in the same assembly can set it directly.
  ''' </summary>
  Friend m_ParentList As TimePeriodCollection
#End Region 'Class Members

#Region " Construction "
  Public Sub New()
    MyBase.New()

    ' This call is required by the Business Entity Modeler.
    LoadNew()
  End Sub

  ''' <summary>
  ''' Assigns the fields directly, so no change notifications fire and LoadNew is not called. The
  ''' edit snapshot and baseline stay empty, and every Original property returns Nothing until
  ''' AcceptChanges runs.
  ''' </summary>
  Public Sub New( _
        ByVal nTime_Period_ID As Nullable(Of Decimal), _
        ByVal nStart_DT As Nullable(Of DateTime), _
        ByVal nEnd_DT As Nullable(Of DateTime), _
        ByVal nUserID As Nullable(Of Decimal), _
        ByVal nCreat_DT As Nullable(Of DateTime), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nClosed_YN As String, _
        ByVal nHours_NR As Nullable(Of Decimal), _
        ByVal nSent_To_Accounting_YN As String _
    )
    MyBase.New()

    m_Time_Period_ID = nTime_Period_ID
    m_Start_DT = nStart_DT
    m_End_DT = nEnd_DT
    m_UserID = nUserID
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Closed_YN = nClosed_YN
    m_Hours_NR = nHours_NR
    m_Sent_To_Accounting_YN = nSent_To_Accounting_YN
  End Sub
#End Region 'Construction

#Region " Public Properties "
  Public Property ParentList() As TimePeriodCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As TimePeriodCollection)
      m_ParentList = Value
    End Set
  End Property

  ''' <summary>
  ''' Copies every current value into the baseline before the base class accepts. For example, after
  ''' loading Hours_NR = 8 with Accept, setting Hours_NR to 7.5 leaves OriginalHours_NR at 8 until
  ''' the next AcceptChanges.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgTime_Period_ID = m_Time_Period_ID
    m_OrgStart_DT = m_Start_DT
    m_OrgEnd_DT = m_End_DT
    m_OrgUserID = m_UserID
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgClosed_YN = m_Closed_YN
    m_OrgHours_NR = m_Hours_NR
    m_OrgSent_To_Accounting_YN = m_Sent_To_Accounting_YN
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' The snapshot is taken only when no edit is in progress, so repeated calls keep the first
  ''' snapshot. After BeginEdit, a change to Start_DT, and a second BeginEdit, CancelEdit still
  ''' restores the Start_DT from before the first call.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not (m_Editing) Then
      m_OldTime_Period_ID = m_Time_Period_ID
      m_OldStart_DT = m_Start_DT
      m_OldEnd_DT = m_End_DT
      m_OldUserID = m_UserID
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldClosed_YN = m_Closed_YN
      m_OldHours_NR = m_Hours_NR
      m_OldSent_To_Accounting_YN = m_Sent_To_Accounting_YN
    End If
    m_Editing = True
  End Sub

  Public Overrides Sub CancelEdit()
    ' Restores the snapshot straight into the fields, bypassing the setters, so no change
    ' notifications fire for the reverted values.
    If m_Editing Then
      m_Time_Period_ID = m_OldTime_Period_ID
      m_Start_DT = m_OldStart_DT
      m_End_DT = m_OldEnd_DT
      m_UserID = m_OldUserID
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Closed_YN = m_OldClosed_YN
      m_Hours_NR = m_OldHours_NR
      m_Sent_To_Accounting_YN = m_OldSent_To_Accounting_YN
    End If

    ' This runs even when no edit was in progress, so cancelling a new object that sits in a
    ' parent list always drops it from that list.
    If (m_NewObject And m_ParentList IsNot Nothing) Then
      m_ParentList.Remove(Me)
    End If

    m_Editing = False
  End Sub

  Public Property DtoGUID() As Guid
    Get
      Return (m_DtoGUID)
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' Identifier that PkId returns as this object's key.
  ''' </summary>
  Public Property Time_Period_ID() As Nullable(Of Decimal)
    Get
      Return m_Time_Period_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      ' The three branches cover Nothing to value, value to Nothing, and value to a different
      ' value. Setting Nothing while already Nothing matches none of them and does nothing.
      If (value.HasValue And Not m_Time_Period_ID.HasValue) Then
        m_Time_Period_ID = value
        NotifyPropertyChanged("Time_Period_ID")
      ElseIf (m_Time_Period_ID.HasValue And Not value.HasValue) Then
        m_Time_Period_ID = value
        NotifyPropertyChanged("Time_Period_ID")
      ElseIf (value.HasValue And m_Time_Period_ID.HasValue) Then
        ' Nullable Equals compares the underlying decimals, so assigning 12 over 12 leaves the
        ' field alone and raises no notification.
        If (Not value.Equals(m_Time_Period_ID)) Then
          m_Time_Period_ID = value
          NotifyPropertyChanged("Time_Period_ID")
        End If
      End If
    End Set
  End Property

  Public Property Start_DT() As Nullable(Of DateTime)
    Get
      Return m_Start_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value.HasValue And Not m_Start_DT.HasValue) Then
        m_Start_DT = value
        NotifyPropertyChanged("Start_DT")
      ElseIf (m_Start_DT.HasValue And Not value.HasValue) Then
        m_Start_DT = value
        NotifyPropertyChanged("Start_DT")
      ElseIf (value.HasValue And m_Start_DT.HasValue) Then
        If (Not value.Equals(m_Start_DT)) Then
          m_Start_DT = value
          NotifyPropertyChanged("Start_DT")
        End If
      End If
    End Set
  End Property

  Public Property End_DT() As Nullable(Of DateTime)
    Get
      Return m_End_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      ' For example, End_DT Nothing set to a date takes the first branch, and setting the same
      ' date again reaches the Equals test and is skipped.
      If (value.HasValue And Not m_End_DT.HasValue) Then
        m_End_DT = value
        NotifyPropertyChanged("End_DT")
      ElseIf (m_End_DT.HasValue And Not value.HasValue) Then
        m_End_DT = value
        NotifyPropertyChanged("End_DT")
      ElseIf (value.HasValue And m_End_DT.HasValue) Then
        If (Not value.Equals(m_End_DT)) Then
          m_End_DT = value
          NotifyPropertyChanged("End_DT")
        End If
      End If
    End Set
  End Property

  Public Property UserID() As Nullable(Of Decimal)
    Get
      Return m_UserID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If (value.HasValue And Not m_UserID.HasValue) Then
        m_UserID = value
        NotifyPropertyChanged("UserID")
      ElseIf (m_UserID.HasValue And Not value.HasValue) Then
        m_UserID = value
        NotifyPropertyChanged("UserID")
      ElseIf (value.HasValue And m_UserID.HasValue) Then
        If (Not value.Equals(m_UserID)) Then
          m_UserID = value
          NotifyPropertyChanged("UserID")
        End If
      End If
    End Set
  End Property

  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      Return m_Creat_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value.HasValue And Not m_Creat_DT.HasValue) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (m_Creat_DT.HasValue And Not value.HasValue) Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (value.HasValue And m_Creat_DT.HasValue) Then
        If (Not value.Equals(m_Creat_DT)) Then
          m_Creat_DT = value
          NotifyPropertyChanged("Creat_DT")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' String setters treat Nothing and "" alike through String.IsNullOrEmpty. With the field
  ''' Nothing, assigning "" matches no branch, so the field stays Nothing; with the field "",
  ''' assigning Nothing also leaves "" in place.
  ''' </summary>
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY)) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value)) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) Then
        ' String.Equals here is ordinal and case-sensitive, so changing "y" to "Y" counts as a
        ' change and notifies.
        If (Not value.Equals(m_Creat_BY)) Then
          m_Creat_BY = value
          NotifyPropertyChanged("Creat_BY")
        End If
      End If
    End Set
  End Property

  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      Return m_Mod_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      If (value.HasValue And Not m_Mod_DT.HasValue) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (m_Mod_DT.HasValue And Not value.HasValue) Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (value.HasValue And m_Mod_DT.HasValue) Then
        If (Not value.Equals(m_Mod_DT)) Then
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
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY)) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value)) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) Then
        If (Not value.Equals(m_Mod_BY)) Then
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
      ' For example, Activ_YN "Y" set to "" takes the second branch: "" is stored and a
      ' notification fires.
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value)) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN)) Then
        If (Not value.Equals(m_Activ_YN)) Then
          m_Activ_YN = value
          NotifyPropertyChanged("Activ_YN")
        End If
      End If
    End Set
  End Property

  Public Property Closed_YN() As String
    Get
      Return m_Closed_YN
    End Get
    Set(ByVal value As String)
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Closed_YN)) Then
        m_Closed_YN = value
        NotifyPropertyChanged("Closed_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Closed_YN) And String.IsNullOrEmpty(value)) Then
        m_Closed_YN = value
        NotifyPropertyChanged("Closed_YN")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Closed_YN)) Then
        If (Not value.Equals(m_Closed_YN)) Then
          m_Closed_YN = value
          NotifyPropertyChanged("Closed_YN")
        End If
      End If
    End Set
  End Property

  Public Property Hours_NR() As Nullable(Of Decimal)
    Get
      Return m_Hours_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      ' For example, Hours_NR 8 set to 7.5 reaches the third branch, Equals fails, and the new
      ' value is stored with a notification.
      If (value.HasValue And Not m_Hours_NR.HasValue) Then
        m_Hours_NR = value
        NotifyPropertyChanged("Hours_NR")
      ElseIf (m_Hours_NR.HasValue And Not value.HasValue) Then
        m_Hours_NR = value
        NotifyPropertyChanged("Hours_NR")
      ElseIf (value.HasValue And m_Hours_NR.HasValue) Then
        If (Not value.Equals(m_Hours_NR)) Then
          m_Hours_NR = value
          NotifyPropertyChanged("Hours_NR")
        End If
      End If
    End Set
  End Property

  Public Property Sent_To_Accounting_YN() As String
    Get
      Return m_Sent_To_Accounting_YN
    End Get
    Set(ByVal value As String)
      ' Same rules as the other string setters; only a real change, with Nothing and "" treated as
      ' the same, stores and notifies.
      If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sent_To_Accounting_YN)) Then
        m_Sent_To_Accounting_YN = value
        NotifyPropertyChanged("Sent_To_Accounting_YN")
      ElseIf (Not String.IsNullOrEmpty(m_Sent_To_Accounting_YN) And String.IsNullOrEmpty(value)) Then
        m_Sent_To_Accounting_YN = value
        NotifyPropertyChanged("Sent_To_Accounting_YN")
      ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sent_To_Accounting_YN)) Then
        If (Not value.Equals(m_Sent_To_Accounting_YN)) Then
          m_Sent_To_Accounting_YN = value
          NotifyPropertyChanged("Sent_To_Accounting_YN")
        End If
      End If
    End Set
  End Property

  ''' <summary>
  ''' The Original properties return the baseline from the last AcceptChanges, not the values from
  ''' before the current edit.
  ''' </summary>
  Public ReadOnly Property OriginalTime_Period_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgTime_Period_ID
    End Get
  End Property

  Public ReadOnly Property OriginalStart_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgStart_DT
    End Get
  End Property

  Public ReadOnly Property OriginalEnd_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgEnd_DT
    End Get
  End Property

  Public ReadOnly Property OriginalUserID() As Nullable(Of Decimal)
    Get
      Return m_OrgUserID
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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

  Public ReadOnly Property OriginalClosed_YN() As String
    Get
      Return m_OrgClosed_YN
    End Get
  End Property

  Public ReadOnly Property OriginalHours_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgHours_NR
    End Get
  End Property

  Public ReadOnly Property OriginalSent_To_Accounting_YN() As String
    Get
      Return m_OrgSent_To_Accounting_YN
    End Get
  End Property

#End Region 'Public Properties

#Region " Public Methods "
  ''' <summary>
  ''' Boxes Time_Period_ID, so an object without an ID reports Nothing as its key.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return (Time_Period_ID)
    End Get
  End Property


	''' <summary>
	''' Convenience overload that always accepts the loaded values as the new baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoTimePeriod)
		LoadDataFromDto(dto, True)
	End Sub

  ''' <summary>
  ''' Loads the dto between StartDataLoad and EndDataLoad and keeps a reference to it in m_Dto. A
  ''' Nothing dto fails at the first member read.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoTimePeriod, ByVal Accept As Boolean)

    StartDataLoad()
    m_Dto = dto

    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    ' Values go through the property setters rather than the fields, so only values that differ
    ' from the current ones are stored with a notification.
    Time_Period_ID = dto.[Time_Period_ID]
    Start_DT = dto.[Start_DT]
    End_DT = dto.[End_DT]
    UserID = dto.[UserID]
    Creat_DT = dto.[Creat_DT]
    Creat_BY = dto.[Creat_BY]
    Mod_DT = dto.[Mod_DT]
    Mod_BY = dto.[Mod_BY]
    Activ_YN = dto.[Activ_YN]
    Closed_YN = dto.[Closed_YN]
    Hours_NR = dto.[Hours_NR]
    Sent_To_Accounting_YN = dto.[Sent_To_Accounting_YN]

    EndDataLoad()
    ' When Accept is False, the baseline keeps its earlier values and the Original properties do
    ' not reflect this load.
    If Accept Then
      Me.AcceptChanges()
    End If

		' The child dto step runs after the optional accept, whether or not Accept was set.
		LoadDataInChildDtos()

  End Sub


  ''' <summary>
  ''' Builds a new dto on each call from the current property values, never from the baseline or the
  ''' edit snapshot.
  ''' </summary>
  Public Function GetDto() As dtoTimePeriod
    m_Dto = New dtoTimePeriod
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence: an inserted object sets only IsInserted, and HasChanges is set
    ' only for an object that is not inserted and has changes. Otherwise the flag keeps the value
    ' the new dto starts with.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    Else
      If Me.HasChanges Then
        m_Dto.HasChanges = True
      End If
    End If

    m_Dto.[Time_Period_ID] = Time_Period_ID
    m_Dto.[Start_DT] = Start_DT
    m_Dto.[End_DT] = End_DT
    m_Dto.[UserID] = UserID
    m_Dto.[Creat_DT] = Creat_DT
    m_Dto.[Creat_BY] = Creat_BY
    m_Dto.[Mod_DT] = Mod_DT
    m_Dto.[Mod_BY] = Mod_BY
    m_Dto.[Activ_YN] = Activ_YN
    m_Dto.[Closed_YN] = Closed_YN
    m_Dto.[Hours_NR] = Hours_NR
    m_Dto.[Sent_To_Accounting_YN] = Sent_To_Accounting_YN
    ' Child dtos are gathered after all scalar values have been copied onto m_Dto.
    GetChildDtos()

    Return (m_Dto)
  End Function
#End Region ' Public Methods

#Region " Public Functions "

  ''' <summary>
  ''' Builds the copy through the parameterless constructor and the property setters, with a new
  ''' DtoGUID so it does not share the original's identity. IsDeleted, the baseline and ParentList
  ''' are not copied.
  ''' </summary>
  Public Function GetClone() As TimePeriod
    Return (New TimePeriod() With {.DtoGUID = Guid.NewGuid(), _
                    .Time_Period_ID = Time_Period_ID, _
                    .Start_DT = Start_DT, _
                    .End_DT = End_DT, _
                    .UserID = UserID, _
                    .Creat_DT = Creat_DT, _
                    .Creat_BY = Creat_BY, _
                    .Mod_DT = Mod_DT, _
                    .Mod_BY = Mod_BY, _
                    .Activ_YN = Activ_YN, _
                    .Closed_YN = Closed_YN, _
                    .Hours_NR = Hours_NR, _
                    .Sent_To_Accounting_YN = Sent_To_Accounting_YN _
                  }
    )
  End Function

#End Region

End Class
