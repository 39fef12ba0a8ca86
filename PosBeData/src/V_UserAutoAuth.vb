' Holds one user auto-authentication record as an editable business object built on
' BaseBizDataObject, keeping three copies of each column: the current value, a snapshot taken by
' BeginEdit for CancelEdit to restore, and the baseline set by AcceptChanges, which the Original
' properties expose. Data comes in through LoadDataFromDto, which passes each DTO column through
' the change-notifying setters and by default then accepts the values. Data goes out through
' GetDto, which builds a fresh DTO carrying the current values and either an insert flag or a
' change flag. An edit session is BeginEdit followed by either CancelEdit or AcceptChanges; a new
' object that is cancelled while it belongs to a V_UserAutoAuthCollection removes itself from that
' collection.
Imports GalriVik

Public Class V_UserAutoAuth
  Inherits BaseBizDataObject
  ''' <summary>
  ''' Identifier carried to and from the DTO; GetClone gives each clone a fresh one instead of
  ''' copying it.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' DTO last loaded by LoadDataFromDto or built by GetDto; GetDto replaces it with a new instance
  ''' on each call.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_UserAutoAuth
  ''' <summary>
  ''' Current column values, read and written by the public properties and copied as they are into
  ''' the DTO by GetDto.
  ''' </summary>
  Private m_User_Auto_Auth_Id As Decimal?
  Private m_UserId As Decimal?
  Private m_Hash_TX As String
  Private m_Windows_SID_TX As String
  Private m_Machine_Name_TX As String
  Private m_Creat_DT As Date?
  Private m_Activ_YN As String
  Private m_Last_Login_DT As Date?
  Private m_Last_Fail_DT As Date?
  Private m_Last_Fail_Machine_Name_TX As String
  Private m_Last_Fail_Windows_Username_TX As String

  ''' <summary>
  ''' Snapshot taken by the first BeginEdit of an edit session and written back by CancelEdit;
  ''' outside an edit session it holds whatever the last BeginEdit captured.
  ''' </summary>
  Private m_OldUser_Auto_Auth_Id As Decimal?
  Private m_OldUserId As Decimal?
  Private m_OldHash_TX As String
  Private m_OldWindows_SID_TX As String
  Private m_OldMachine_Name_TX As String
  Private m_OldCreat_DT As Date?
  Private m_OldActiv_YN As String
  Private m_OldLast_Login_DT As Date?
  Private m_OldLast_Fail_DT As Date?
  Private m_OldLast_Fail_Machine_Name_TX As String
  Private m_OldLast_Fail_Windows_Username_TX As String
  ''' <summary>
  ''' Values as of the last AcceptChanges, exposed read-only through the Original properties; they
  ''' keep their type defaults until AcceptChanges first runs.
  ''' </summary>
  Private m_OrgUser_Auto_Auth_Id As Decimal?
  Private m_OrgUserId As Decimal?
  Private m_OrgHash_TX As String
  Private m_OrgWindows_SID_TX As String
  Private m_OrgMachine_Name_TX As String
  Private m_OrgCreat_DT As Date?
  Private m_OrgActiv_YN As String
  Private m_OrgLast_Login_DT As Date?
  Private m_OrgLast_Fail_DT As Date?
  Private m_OrgLast_Fail_Machine_Name_TX As String
  Private m_OrgLast_Fail_Windows_Username_TX As String

  ''' <summary>
  ''' Owning collection, if any; CancelEdit removes a new object from it, and GetClone does not copy
  ''' it.
  ''' </summary>
  Friend m_ParentList As V_UserAutoAuthCollection
  ''' <summary>
  ''' Starts an empty record by calling the base LoadNew; GetClone uses this constructor before
  ''' assigning its values.
  ''' </summary>
  Sub New()
    Me.LoadNew()
  End Sub

  ''' <summary>
  ''' Fills the current values straight from the arguments, bypassing the setters, so no change
  ''' notifications are raised and LoadNew is not called; the Original values stay at their defaults
  ''' until AcceptChanges runs.
  ''' </summary>
  Sub New(ByVal nUser_Auto_Auth_Id As Decimal?,
          ByVal nUserId As Decimal?,
          ByVal nHash_TX As String,
          ByVal nWindows_SID_TX As String,
          ByVal nMachine_Name_TX As String,
          ByVal nCreat_DT As Date?,
          ByVal nActiv_YN As String,
          ByVal nLast_Login_DT As Date?,
          ByVal nLast_Fail_DT As Date?,
          ByVal nLast_Fail_Machine_Name_TX As String,
          ByVal nLast_Fail_Windows_Username_TX As String)
    Me.m_User_Auto_Auth_Id = nUser_Auto_Auth_Id
    Me.m_UserId = nUserId
    Me.m_Hash_TX = nHash_TX
    Me.m_Windows_SID_TX = nWindows_SID_TX
    Me.m_Machine_Name_TX = nMachine_Name_TX
    Me.m_Creat_DT = nCreat_DT
    Me.m_Activ_YN = nActiv_YN
    Me.m_Last_Login_DT = nLast_Login_DT
    Me.m_Last_Fail_DT = nLast_Fail_DT
    Me.m_Last_Fail_Machine_Name_TX = nLast_Fail_Machine_Name_TX
    Me.m_Last_Fail_Windows_Username_TX = nLast_Fail_Windows_Username_TX
  End Sub

  Public Property ParentList() As V_UserAutoAuthCollection
    Get
      Return Me.m_ParentList
    End Get
    Set(value As V_UserAutoAuthCollection)
      Me.m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Makes the current values the new baseline by copying them into the Original fields before
  ''' calling the base. For example, if UserId changes from 5 to 7 and AcceptChanges then runs,
  ''' OriginalUserId also reads 7.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    Me.m_OrgUser_Auto_Auth_Id = Me.m_User_Auto_Auth_Id
    Me.m_OrgUserId = Me.m_UserId
    Me.m_OrgHash_TX = Me.m_Hash_TX
    Me.m_OrgWindows_SID_TX = Me.m_Windows_SID_TX
    Me.m_OrgMachine_Name_TX = Me.m_Machine_Name_TX
    Me.m_OrgCreat_DT = Me.m_Creat_DT
    Me.m_OrgActiv_YN = Me.m_Activ_YN
    Me.m_OrgLast_Login_DT = Me.m_Last_Login_DT
    Me.m_OrgLast_Fail_DT = Me.m_Last_Fail_DT
    Me.m_OrgLast_Fail_Machine_Name_TX = Me.m_Last_Fail_Machine_Name_TX
    Me.m_OrgLast_Fail_Windows_Username_TX = Me.m_Last_Fail_Windows_Username_TX
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Takes the snapshot only when no edit is in progress. A second BeginEdit in the same session
  ''' therefore keeps the first snapshot, and CancelEdit rolls back to the state before the first
  ''' call.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not Me.m_Editing Then
      Me.m_OldUser_Auto_Auth_Id = Me.m_User_Auto_Auth_Id
      Me.m_OldUserId = Me.m_UserId
      Me.m_OldHash_TX = Me.m_Hash_TX
      Me.m_OldWindows_SID_TX = Me.m_Windows_SID_TX
      Me.m_OldMachine_Name_TX = Me.m_Machine_Name_TX
      Me.m_OldCreat_DT = Me.m_Creat_DT
      Me.m_OldActiv_YN = Me.m_Activ_YN
      Me.m_OldLast_Login_DT = Me.m_Last_Login_DT
      Me.m_OldLast_Fail_DT = Me.m_Last_Fail_DT
      Me.m_OldLast_Fail_Machine_Name_TX = Me.m_Last_Fail_Machine_Name_TX
      Me.m_OldLast_Fail_Windows_Username_TX = Me.m_Last_Fail_Windows_Username_TX
    End If
    Me.m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the BeginEdit snapshot only while an edit is in progress; if no edit is in progress,
  ''' the current values are left as they are.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If Me.m_Editing Then
      Me.m_User_Auto_Auth_Id = Me.m_OldUser_Auto_Auth_Id
      Me.m_UserId = Me.m_OldUserId
      Me.m_Hash_TX = Me.m_OldHash_TX
      Me.m_Windows_SID_TX = Me.m_OldWindows_SID_TX
      Me.m_Machine_Name_TX = Me.m_OldMachine_Name_TX
      Me.m_Creat_DT = Me.m_OldCreat_DT
      Me.m_Activ_YN = Me.m_OldActiv_YN
      Me.m_Last_Login_DT = Me.m_OldLast_Login_DT
      Me.m_Last_Fail_DT = Me.m_OldLast_Fail_DT
      Me.m_Last_Fail_Machine_Name_TX = Me.m_OldLast_Fail_Machine_Name_TX
      Me.m_Last_Fail_Windows_Username_TX = Me.m_OldLast_Fail_Windows_Username_TX
    End If
    ' A new object that is cancelled is also taken out of its parent collection. This check runs
    ' whether or not an edit was in progress.
    If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
      Me.m_ParentList.Remove(Me)
    End If
    Me.m_Editing = False
  End Sub

  Public Property DtoGUID As Guid
    Get
      Return Me.m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      Me.m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' The getter returns Nothing when no value is set and the stored number otherwise, which gives
  ''' the same result as returning the field.
  ''' </summary>
  Public Property User_Auto_Auth_Id() As Decimal?
    Get
      If Not Me.m_User_Auto_Auth_Id.HasValue Then
        Return Nothing
      Else
        Return Me.m_User_Auto_Auth_Id.Value
      End If
    End Get
    Set(ByVal Value As Decimal?)
      ' Stores and notifies only on a real change: null to a value, a value to null, or one value
      ' to a different one. Setting 4 when 4 is stored, or null when null is stored, does nothing.
      If Value.HasValue And Not Me.m_User_Auto_Auth_Id.HasValue Then
        Me.m_User_Auto_Auth_Id = Value
        Me.NotifyPropertyChanged("User_Auto_Auth_Id")
      ElseIf Me.m_User_Auto_Auth_Id.HasValue And Not Value.HasValue Then
        Me.m_User_Auto_Auth_Id = Value
        Me.NotifyPropertyChanged("User_Auto_Auth_Id")
      ElseIf (Value.HasValue And Me.m_User_Auto_Auth_Id.HasValue) AndAlso Not Value.Equals(Me.m_User_Auto_Auth_Id) Then
        Me.m_User_Auto_Auth_Id = Value
        Me.NotifyPropertyChanged("User_Auto_Auth_Id")
      End If
    End Set
  End Property

  Public Property UserId() As Decimal?
    Get
      If Not Me.m_UserId.HasValue Then
        Return Nothing
      Else
        Return Me.m_UserId.Value
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not Me.m_UserId.HasValue Then
        Me.m_UserId = Value
        Me.NotifyPropertyChanged("UserId")
      ElseIf Me.m_UserId.HasValue And Not Value.HasValue Then
        Me.m_UserId = Value
        Me.NotifyPropertyChanged("UserId")
      ElseIf (Value.HasValue And Me.m_UserId.HasValue) AndAlso Not Value.Equals(Me.m_UserId) Then
        Me.m_UserId = Value
        Me.NotifyPropertyChanged("UserId")
      End If
    End Set
  End Property

  Public Property Hash_TX() As String
    Get
      Return Me.m_Hash_TX
    End Get
    Set(ByVal Value As String)
      ' String setters treat null and empty as the same value. Going from null to an empty string,
      ' or back, matches no branch, so nothing is stored and no notification fires. Non-empty
      ' strings are compared with String.Equals, which is ordinal and case-sensitive, so changing
      ' "abc" to "ABC" counts as a change.
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Hash_TX) Then
        Me.m_Hash_TX = Value
        Me.NotifyPropertyChanged("Hash_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Hash_TX) And String.IsNullOrEmpty(Value) Then
        Me.m_Hash_TX = Value
        Me.NotifyPropertyChanged("Hash_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Hash_TX)) AndAlso Not Value.Equals(Me.m_Hash_TX) Then
        Me.m_Hash_TX = Value
        Me.NotifyPropertyChanged("Hash_TX")
      End If
    End Set
  End Property

  Public Property Windows_SID_TX() As String
    Get
      Return Me.m_Windows_SID_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Windows_SID_TX) Then
        Me.m_Windows_SID_TX = Value
        Me.NotifyPropertyChanged("Windows_SID_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Windows_SID_TX) And String.IsNullOrEmpty(Value) Then
        Me.m_Windows_SID_TX = Value
        Me.NotifyPropertyChanged("Windows_SID_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Windows_SID_TX)) AndAlso Not Value.Equals(Me.m_Windows_SID_TX) Then
        Me.m_Windows_SID_TX = Value
        Me.NotifyPropertyChanged("Windows_SID_TX")
      End If
    End Set
  End Property

  Public Property Machine_Name_TX() As String
    Get
      Return Me.m_Machine_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Machine_Name_TX) Then
        Me.m_Machine_Name_TX = Value
        Me.NotifyPropertyChanged("Machine_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Machine_Name_TX) And String.IsNullOrEmpty(Value) Then
        Me.m_Machine_Name_TX = Value
        Me.NotifyPropertyChanged("Machine_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Machine_Name_TX)) AndAlso Not Value.Equals(Me.m_Machine_Name_TX) Then
        Me.m_Machine_Name_TX = Value
        Me.NotifyPropertyChanged("Machine_Name_TX")
      End If
    End Set
  End Property

  Public Property Creat_DT() As Date?
    Get
      If Not Me.m_Creat_DT.HasValue Then
        Return Nothing
      Else
        Return Me.m_Creat_DT.Value
      End If
    End Get
    Set(ByVal Value As Date?)
      ' Date setters follow the same three-branch rule. Nullable Equals compares the stored dates,
      ' so assigning an identical timestamp raises no notification.
      If Value.HasValue And Not Me.m_Creat_DT.HasValue Then
        Me.m_Creat_DT = Value
        Me.NotifyPropertyChanged("Creat_DT")
      ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
        Me.m_Creat_DT = Value
        Me.NotifyPropertyChanged("Creat_DT")
      ElseIf (Value.HasValue And Me.m_Creat_DT.HasValue) AndAlso Not Value.Equals(Me.m_Creat_DT) Then
        Me.m_Creat_DT = Value
        Me.NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return Me.m_Activ_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
        Me.m_Activ_YN = Value
        Me.NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
        Me.m_Activ_YN = Value
        Me.NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
        Me.m_Activ_YN = Value
        Me.NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  Public Property Last_Login_DT() As Date?
    Get
      If Not Me.m_Last_Login_DT.HasValue Then
        Return Nothing
      Else
        Return Me.m_Last_Login_DT.Value
      End If
    End Get
    Set(ByVal Value As Date?)
      If Value.HasValue And Not Me.m_Last_Login_DT.HasValue Then
        Me.m_Last_Login_DT = Value
        Me.NotifyPropertyChanged("Last_Login_DT")
      ElseIf Me.m_Last_Login_DT.HasValue And Not Value.HasValue Then
        Me.m_Last_Login_DT = Value
        Me.NotifyPropertyChanged("Last_Login_DT")
      ElseIf (Value.HasValue And Me.m_Last_Login_DT.HasValue) AndAlso Not Value.Equals(Me.m_Last_Login_DT) Then
        Me.m_Last_Login_DT = Value
        Me.NotifyPropertyChanged("Last_Login_DT")
      End If
    End Set
  End Property

  Public Property Last_Fail_DT() As Date?
    Get
      If Not Me.m_Last_Fail_DT.HasValue Then
        Return Nothing
      Else
        Return Me.m_Last_Fail_DT.Value
      End If
    End Get
    Set(ByVal Value As Date?)
      If Value.HasValue And Not Me.m_Last_Fail_DT.HasValue Then
        Me.m_Last_Fail_DT = Value
        Me.NotifyPropertyChanged("Last_Fail_DT")
      ElseIf Me.m_Last_Fail_DT.HasValue And Not Value.HasValue Then
        Me.m_Last_Fail_DT = Value
        Me.NotifyPropertyChanged("Last_Fail_DT")
      ElseIf (Value.HasValue And Me.m_Last_Fail_DT.HasValue) AndAlso Not Value.Equals(Me.m_Last_Fail_DT) Then
        Me.m_Last_Fail_DT = Value
        Me.NotifyPropertyChanged("Last_Fail_DT")
      End If
    End Set
  End Property

  Public Property Last_Fail_Machine_Name_TX() As String
    Get
      Return Me.m_Last_Fail_Machine_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Last_Fail_Machine_Name_TX) Then
        Me.m_Last_Fail_Machine_Name_TX = Value
        Me.NotifyPropertyChanged("Last_Fail_Machine_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Last_Fail_Machine_Name_TX) And String.IsNullOrEmpty(Value) Then
        Me.m_Last_Fail_Machine_Name_TX = Value
        Me.NotifyPropertyChanged("Last_Fail_Machine_Name_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Last_Fail_Machine_Name_TX)) AndAlso Not Value.Equals(Me.m_Last_Fail_Machine_Name_TX) Then
        Me.m_Last_Fail_Machine_Name_TX = Value
        Me.NotifyPropertyChanged("Last_Fail_Machine_Name_TX")
      End If
    End Set
  End Property

  Public Property Last_Fail_Windows_Username_TX() As String
    Get
      Return Me.m_Last_Fail_Windows_Username_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Last_Fail_Windows_Username_TX) Then
        Me.m_Last_Fail_Windows_Username_TX = Value
        Me.NotifyPropertyChanged("Last_Fail_Windows_Username_TX")
      ElseIf Not String.IsNullOrEmpty(Me.m_Last_Fail_Windows_Username_TX) And String.IsNullOrEmpty(Value) Then
        Me.m_Last_Fail_Windows_Username_TX = Value
        Me.NotifyPropertyChanged("Last_Fail_Windows_Username_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Last_Fail_Windows_Username_TX)) AndAlso Not Value.Equals(Me.m_Last_Fail_Windows_Username_TX) Then
        Me.m_Last_Fail_Windows_Username_TX = Value
        Me.NotifyPropertyChanged("Last_Fail_Windows_Username_TX")
      End If
    End Set
  End Property
  ''' <summary>
  ''' The Original properties return the AcceptChanges baseline, not the BeginEdit snapshot.
  ''' </summary>
  Public ReadOnly Property OriginalUser_Auto_Auth_Id() As Decimal?
    Get
      Return Me.m_OrgUser_Auto_Auth_Id
    End Get
  End Property

  Public ReadOnly Property OriginalUserId() As Decimal?
    Get
      Return Me.m_OrgUserId
    End Get
  End Property

  Public ReadOnly Property OriginalHash_TX() As String
    Get
      Return Me.m_OrgHash_TX
    End Get
  End Property

  Public ReadOnly Property OriginalWindows_SID_TX() As String
    Get
      Return Me.m_OrgWindows_SID_TX
    End Get
  End Property

  Public ReadOnly Property OriginalMachine_Name_TX() As String
    Get
      Return Me.m_OrgMachine_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As Date?
    Get
      Return Me.m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return Me.m_OrgActiv_YN
    End Get
  End Property

  Public ReadOnly Property OriginalLast_Login_DT() As Date?
    Get
      Return Me.m_OrgLast_Login_DT
    End Get
  End Property

  Public ReadOnly Property OriginalLast_Fail_DT() As Date?
    Get
      Return Me.m_OrgLast_Fail_DT
    End Get
  End Property

  Public ReadOnly Property OriginalLast_Fail_Machine_Name_TX() As String
    Get
      Return Me.m_OrgLast_Fail_Machine_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalLast_Fail_Windows_Username_TX() As String
    Get
      Return Me.m_OrgLast_Fail_Windows_Username_TX
    End Get
  End Property

  ''' <summary>
  ''' Primary key for the base class, boxed from User_Auto_Auth_Id; an unset id yields Nothing.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    Get
      Return Me.User_Auto_Auth_Id
    End Get
  End Property

  ''' <summary>
  ''' Loads and accepts in one step, so the loaded values also become the Original baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UserAutoAuth)
    LoadDataFromDto(dto, True)
  End Sub
  ''' <summary>
  ''' Sets each column through its property rather than its field, so only columns that differ from
  ''' the current value raise notifications, all inside the StartDataLoad and EndDataLoad pair.
  ''' Because the string setters ignore a change between null and empty, a DTO holding an empty
  ''' string leaves a stored null in place. When Accept is False, the Original values keep their
  ''' earlier contents.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UserAutoAuth, ByVal Accept As Boolean)
    Me.StartDataLoad()
    Me.m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.User_Auto_Auth_Id = dto.User_Auto_Auth_Id
    Me.UserId = dto.UserId
    Me.Hash_TX = dto.Hash_TX
    Me.Windows_SID_TX = dto.Windows_SID_TX
    Me.Machine_Name_TX = dto.Machine_Name_TX
    Me.Creat_DT = dto.Creat_DT
    Me.Activ_YN = dto.Activ_YN
    Me.Last_Login_DT = dto.Last_Login_DT
    Me.Last_Fail_DT = dto.Last_Fail_DT
    Me.Last_Fail_Machine_Name_TX = dto.Last_Fail_Machine_Name_TX
    Me.Last_Fail_Windows_Username_TX = dto.Last_Fail_Windows_Username_TX
    Me.EndDataLoad()
    ' Acceptance comes after EndDataLoad, so the baseline captures the values as they stand once
    ' loading has closed.
    If Accept Then
      Me.AcceptChanges()
    End If

    ' Runs last, after the record's own columns are set and, if requested, accepted.
    Me.LoadDataInChildDtos()

  End Sub

  ''' <summary>
  ''' Builds a new DTO on every call, so a DTO returned earlier is a separate instance from the one
  ''' returned now.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoV_UserAutoAuth
    Me.m_Dto = New PosCommon.dtoV_UserAutoAuth

    Me.m_Dto.DtoGUID = DtoGUID
    Me.m_Dto.IsDeleted = Me.IsDeleted
    ' Only one flag is set. An inserted object reports IsInserted even if it also has changes, and
    ' HasChanges is set only for objects that are not inserted.
    If Me.IsInserted Then
      Me.m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      Me.m_Dto.HasChanges = True
    End If
    ' Reads the fields directly rather than the properties, so the DTO receives the raw stored
    ' values, including nulls.
    Me.m_Dto.User_Auto_Auth_Id = Me.m_User_Auto_Auth_Id
    Me.m_Dto.UserId = Me.m_UserId
    Me.m_Dto.Hash_TX = Me.m_Hash_TX
    Me.m_Dto.Windows_SID_TX = Me.m_Windows_SID_TX
    Me.m_Dto.Machine_Name_TX = Me.m_Machine_Name_TX
    Me.m_Dto.Creat_DT = Me.m_Creat_DT
    Me.m_Dto.Activ_YN = Me.m_Activ_YN
    Me.m_Dto.Last_Login_DT = Me.m_Last_Login_DT
    Me.m_Dto.Last_Fail_DT = Me.m_Last_Fail_DT
    Me.m_Dto.Last_Fail_Machine_Name_TX = Me.m_Last_Fail_Machine_Name_TX
    Me.m_Dto.Last_Fail_Windows_Username_TX = Me.m_Last_Fail_Windows_Username_TX
    ' GetChildDtos runs only once m_Dto points at the new, filled instance that is about to be
    ' returned.
    Me.GetChildDtos()
    Return Me.m_Dto
  End Function

  ''' <summary>
  ''' Copies the current values into a new object through its setters and gives it a new DtoGUID.
  ''' The Original values, the edit snapshot, IsDeleted and ParentList are not carried over.
  ''' </summary>
  Public Function GetClone() As V_UserAutoAuth
    Return New V_UserAutoAuth() With {.DtoGUID = Guid.NewGuid,
                                      .User_Auto_Auth_Id = Me.User_Auto_Auth_Id,
                                      .UserId = Me.UserId,
                                      .Hash_TX = Me.Hash_TX,
                                      .Windows_SID_TX = Me.Windows_SID_TX,
                                      .Machine_Name_TX = Me.Machine_Name_TX,
                                      .Creat_DT = Me.Creat_DT,
                                      .Activ_YN = Me.Activ_YN,
                                      .Last_Login_DT = Me.Last_Login_DT,
                                      .Last_Fail_DT = Me.Last_Fail_DT,
                                      .Last_Fail_Machine_Name_TX = Me.Last_Fail_Machine_Name_TX,
                                      .Last_Fail_Windows_Username_TX = Me.Last_Fail_Windows_Username_TX}
  End Function

End Class
