' Represents one manager session record as an editable business object that keeps three copies of
' every field: the current values, a snapshot taken by BeginEdit so CancelEdit can roll back, and
' an accepted baseline written by AcceptChanges and exposed through the Original properties.
' Values arrive in one of two ways. The full-argument constructor writes fields directly, while
' LoadDataFromDto routes each value through the property setters between StartDataLoad and
' EndDataLoad and, by default, accepts the result as the baseline. Every data setter stores a
' value and raises NotifyPropertyChanged only when it differs from the current one, treating a
' missing Nullable, or a Nothing-or-empty string, as a single empty state. GetDto goes the other
' way, building a fresh transfer object with insert or change flags, and GetClone copies the
' current values into a new object under a new DtoGUID.
Option Compare Binary
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports GalriVik

Public Class ManagerSession
Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identifies the transfer object this instance pairs with. It is copied to and from the dto
    ''' and replaced by a fresh Guid in GetClone, and it takes no part in edit snapshots or
    ''' AcceptChanges.
    ''' </summary>
    Private m_DtoGUID As Global.System.Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto until GetDto replaces it with a newly built
    ''' one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoManagerSession
    ''' <summary>
    ''' Current values, read and written by the public properties. The full-argument constructor and
    ''' CancelEdit write them directly, so no change notification fires on those paths.
    ''' </summary>
    Private m_Manager_Session_ID As Global.System.Nullable(Of Decimal)
    Private m_Store_ID As Global.System.Nullable(Of Decimal)
    Private m_Emp_ID As Global.System.Nullable(Of Decimal)
    Private m_Login_DT As Global.System.Nullable(Of Date)
    Private m_LogOut_DT As Global.System.Nullable(Of Date)
    Private m_Computer_Name_TX As String
    Private m_IP_Address_TX As String
    Private m_Creat_DT As Global.System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Global.System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Last_Query_DT As Global.System.Nullable(Of Date)
    Private m_Active_YN As String
    Private m_Session_Hash_TX As String
    Private m_Windows_User_TX As String
    Private m_Session_Code_TX As String
    Private m_Logout_Reason_TX As String

    ''' <summary>
    ''' Name, UserName and UserNum follow the same edit, accept, dto and clone cycle as the record
    ''' columns above.
    ''' </summary>
    Private m_Name As String
    Private m_UserName As String
    Private m_UserNum As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and copied back by CancelEdit. Between
    ''' edits it still holds the values from the last snapshot.
    ''' </summary>
    Private m_OldManager_Session_ID As Global.System.Nullable(Of Decimal)
    Private m_OldStore_ID As Global.System.Nullable(Of Decimal)
    Private m_OldEmp_ID As Global.System.Nullable(Of Decimal)
    Private m_OldLogin_DT As Global.System.Nullable(Of Date)
    Private m_OldLogOut_DT As Global.System.Nullable(Of Date)
    Private m_OldComputer_Name_TX As String
    Private m_OldIP_Address_TX As String
    Private m_OldCreat_DT As Global.System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Global.System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldLast_Query_DT As Global.System.Nullable(Of Date)
    Private m_OldActive_YN As String
    Private m_OldSession_Hash_TX As String
    Private m_OldWindows_User_TX As String
    Private m_OldSession_Code_TX As String
    Private m_OldLogout_Reason_TX As String

    Private m_OldName As String
    Private m_OldUserName As String
    Private m_OldUserNum As String


    ''' <summary>
    ''' Baseline written by AcceptChanges and returned by the Original properties, so a caller can
    ''' compare current values against the last accepted ones.
    ''' </summary>
    Private m_OrgManager_Session_ID As Global.System.Nullable(Of Decimal)
    Private m_OrgStore_ID As Global.System.Nullable(Of Decimal)
    Private m_OrgEmp_ID As Global.System.Nullable(Of Decimal)
    Private m_OrgLogin_DT As Global.System.Nullable(Of Date)
    Private m_OrgLogOut_DT As Global.System.Nullable(Of Date)
    Private m_OrgComputer_Name_TX As String
    Private m_OrgIP_Address_TX As String
    Private m_OrgCreat_DT As Global.System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Global.System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgLast_Query_DT As Global.System.Nullable(Of Date)
    Private m_OrgActive_YN As String
    Private m_OrgSession_Hash_TX As String
    Private m_OrgWindows_User_TX As String
    Private m_OrgSession_Code_TX As String
    Private m_OrgLogout_Reason_TX As String

    Private m_OrgName As String
    Private m_OrgUserName As String
    Private m_OrgUserNum As String

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can set it directly as well as through
    ''' ParentList. CancelEdit reads it to remove a new object from its list.
    ''' </summary>
    Friend m_ParentList As ManagerSessionCollection

    
''' <summary>
''' Starts a blank object through LoadNew. GetClone relies on this constructor before copying values
''' in through the setters.
''' </summary>
Public Sub New()
   LoadNew()

End Sub

''' <summary>
''' Fills every current field straight from the arguments without the setters, so no change
''' notifications are raised and a Nothing and an empty string stay distinct. The Old and Org
''' copies, DtoGUID and ParentList are not set here, so call AcceptChanges if the Original
''' properties should report these values.
''' </summary>
Public Sub New( _
      ByVal nManager_Session_ID As Global.System.Nullable(Of Decimal), _
      ByVal nStore_ID As Global.System.Nullable(Of Decimal), _
      ByVal nEmp_ID As Global.System.Nullable(Of Decimal), _
      ByVal nLogin_DT As Global.System.Nullable(Of Date), _
      ByVal nLogOut_DT As Global.System.Nullable(Of Date), _
      ByVal nComputer_Name_TX As String, _
      ByVal nIP_Address_TX As String, _
      ByVal nCreat_DT As Global.System.Nullable(Of Date), _
      ByVal nCreat_BY As String, _
      ByVal nMod_DT As Global.System.Nullable(Of Date), _
      ByVal nMod_BY As String, _
      ByVal nLast_Query_DT As Global.System.Nullable(Of Date), _
      ByVal nActive_YN As String, _
      ByVal nSession_Hash_TX As String, _
      ByVal nWindows_User_TX As String, _
      ByVal nSession_Code_TX As String, _
      ByVal nLogout_Reason_TX As String, _
      ByVal nName As String, _
      ByVal nUserName As String, _
      ByVal nUserNum As String)

   m_Manager_Session_ID = nManager_Session_ID
   m_Store_ID = nStore_ID
   m_Emp_ID = nEmp_ID
   m_Login_DT = nLogin_DT
   m_LogOut_DT = nLogOut_DT
   m_Computer_Name_TX = nComputer_Name_TX
   m_IP_Address_TX = nIP_Address_TX
   m_Creat_DT = nCreat_DT
   m_Creat_BY = nCreat_BY
   m_Mod_DT = nMod_DT
   m_Mod_BY = nMod_BY
   m_Last_Query_DT = nLast_Query_DT
   m_Active_YN = nActive_YN
   m_Session_Hash_TX = nSession_Hash_TX
   m_Windows_User_TX = nWindows_User_TX
   m_Session_Code_TX = nSession_Code_TX
   m_Logout_Reason_TX = nLogout_Reason_TX
   m_Name = nName
   m_UserName = nUserName
   m_UserNum = nUserNum

End Sub

''' <summary>
''' Plain get and set with no notification. Within this class the value is read only by CancelEdit.
''' </summary>
Public Property ParentList As ManagerSessionCollection
    Get
        Return m_ParentList
    End Get
    Set(value As ManagerSessionCollection)
        m_ParentList = value
    End Set
End Property

''' <summary>
''' Copies each current value into its Org twin so the Original properties report the accepted
''' state, then hands on to the base AcceptChanges. DtoGUID and the Old snapshot are untouched.
''' Example: with Store_ID accepted at 5 and then set to 7, Store_ID reads 7 and OriginalStore_ID
''' reads 5 until the next call.
''' </summary>
Public Overrides Sub AcceptChanges()
      m_OrgManager_Session_ID = m_Manager_Session_ID
      m_OrgStore_ID = m_Store_ID
      m_OrgEmp_ID = m_Emp_ID
      m_OrgLogin_DT = m_Login_DT
      m_OrgLogOut_DT = m_LogOut_DT
      m_OrgComputer_Name_TX = m_Computer_Name_TX
      m_OrgIP_Address_TX = m_IP_Address_TX
      m_OrgCreat_DT = m_Creat_DT
      m_OrgCreat_BY = m_Creat_BY
      m_OrgMod_DT = m_Mod_DT
      m_OrgMod_BY = m_Mod_BY
      m_OrgLast_Query_DT = m_Last_Query_DT
      m_OrgActive_YN = m_Active_YN
      m_OrgSession_Hash_TX = m_Session_Hash_TX
      m_OrgWindows_User_TX = m_Windows_User_TX
      m_OrgSession_Code_TX = m_Session_Code_TX
      m_OrgLogout_Reason_TX = m_Logout_Reason_TX
      m_OrgName = m_Name
      m_OrgUserName = m_UserName
      m_OrgUserNum = m_UserNum
   MyBase.AcceptChanges()
End Sub

''' <summary>
''' Snapshots only when m_Editing is False. A second BeginEdit inside the same edit therefore keeps
''' the first snapshot, and CancelEdit still rolls back to the state from before the edit began.
''' </summary>
Public Overrides Sub BeginEdit()
   If (Not m_Editing) Then
      ' Save values for cancel
      m_OldManager_Session_ID = m_Manager_Session_ID
      m_OldStore_ID = m_Store_ID
      m_OldEmp_ID = m_Emp_ID
      m_OldLogin_DT = m_Login_DT
      m_OldLogOut_DT = m_LogOut_DT
      m_OldComputer_Name_TX = m_Computer_Name_TX
      m_OldIP_Address_TX = m_IP_Address_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldLast_Query_DT = m_Last_Query_DT
      m_OldActive_YN = m_Active_YN
      m_OldSession_Hash_TX = m_Session_Hash_TX
      m_OldWindows_User_TX = m_Windows_User_TX
      m_OldSession_Code_TX = m_Session_Code_TX
      m_OldLogout_Reason_TX = m_Logout_Reason_TX
      m_OldName = m_Name
      m_OldUserName = m_UserName
      m_OldUserNum = m_UserNum
   End If

   ' Set after the snapshot, so the guard above skips later calls until CancelEdit clears it.
   m_Editing = True

End Sub

''' <summary>
''' Restores the snapshot only when an edit is open, writing fields directly so no property change
''' notifications fire for the restored values.
''' </summary>
Public Overrides Sub CancelEdit()
   If (m_Editing) Then
      ' Restore values
      m_Manager_Session_ID = m_OldManager_Session_ID
      m_Store_ID = m_OldStore_ID
      m_Emp_ID = m_OldEmp_ID
      m_Login_DT = m_OldLogin_DT
      m_LogOut_DT = m_OldLogOut_DT
      m_Computer_Name_TX = m_OldComputer_Name_TX
      m_IP_Address_TX = m_OldIP_Address_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Last_Query_DT = m_OldLast_Query_DT
      m_Active_YN = m_OldActive_YN
      m_Session_Hash_TX = m_OldSession_Hash_TX
      m_Windows_User_TX = m_OldWindows_User_TX
      m_Session_Code_TX = m_OldSession_Code_TX
      m_Logout_Reason_TX = m_OldLogout_Reason_TX
      m_Name = m_OldName
      m_UserName = m_OldUserName
      m_UserNum = m_OldUserNum
   End If

   ' This check sits outside the edit guard, so a new object attached to a list is removed on any
   ' CancelEdit, whether or not an edit was open.
   If (m_NewObject And m_ParentList IsNot Nothing) Then
      m_ParentList.Remove(Me)
   End If

   ' Cleared last, so the next BeginEdit takes a fresh snapshot.
   m_Editing = False
End Sub

''' <summary>
''' Stores the value without a change check or notification, unlike the data properties below.
''' </summary>
Public Property DtoGUID As Global.System.Guid
  Get
    Return m_DtoGUID
  End Get
  Set
    m_DtoGUID = value

  End Set
End Property
''' <summary>
''' Identity of the session row; PkId returns this value.
''' </summary>
Public Property Manager_Session_ID As Global.System.Nullable(Of Decimal)
  Get
    Return m_Manager_Session_ID
  End Get
  Set
     ' Three cases raise NotifyPropertyChanged: gaining a value, losing it, or switching between
     ' two different values. Nothing to Nothing falls through every test and does nothing.
     ' Example: Nothing then 12 notifies, 12 then 12 does not, and 12 then Nothing notifies.
     If (value.HasValue And Not m_Manager_Session_ID.HasValue) Then
       m_Manager_Session_ID = value
       NotifyPropertyChanged("Manager_Session_ID")
       Return
     End If
     
     If (Not value.HasValue And m_Manager_Session_ID.HasValue) Then
       m_Manager_Session_ID = value
       NotifyPropertyChanged("Manager_Session_ID")
       Return
     End If
     
     If (value.HasValue AndAlso m_Manager_Session_ID.HasValue) Then
       ' Nullable Equals compares the underlying Decimal values, so 12.0 and 12.00 count as equal
       ' and the stored 12.0 keeps its scale.
       If (Not value.Equals(m_Manager_Session_ID)) Then
         m_Manager_Session_ID = value
         NotifyPropertyChanged("Manager_Session_ID")
       End If
     End If

  End Set
End Property
Public Property Store_ID As Global.System.Nullable(Of Decimal)
  Get
    Return m_Store_ID
  End Get
  Set
     If (value.HasValue And Not m_Store_ID.HasValue) Then
       m_Store_ID = value
       NotifyPropertyChanged("Store_ID")
       Return
     End If
     
     If (Not value.HasValue And m_Store_ID.HasValue) Then
       m_Store_ID = value
       NotifyPropertyChanged("Store_ID")
       Return
     End If
     
     If (value.HasValue AndAlso m_Store_ID.HasValue) Then
       ' Example: current 3 and value 4 take this branch and notify; value 3 reaches this test but
       ' stores nothing.
       If (Not value.Equals(m_Store_ID)) Then
         m_Store_ID = value
         NotifyPropertyChanged("Store_ID")
       End If
     End If

  End Set
End Property
''' <summary>
''' No range or existence check is made; any Decimal is stored under the change rules.
''' </summary>
Public Property Emp_ID As Global.System.Nullable(Of Decimal)
  Get
    Return m_Emp_ID
  End Get
  Set
     If (value.HasValue And Not m_Emp_ID.HasValue) Then
       m_Emp_ID = value
       NotifyPropertyChanged("Emp_ID")
       Return
     End If
     
     If (Not value.HasValue And m_Emp_ID.HasValue) Then
       m_Emp_ID = value
       NotifyPropertyChanged("Emp_ID")
       Return
     End If
     
     If (value.HasValue AndAlso m_Emp_ID.HasValue) Then
       If (Not value.Equals(m_Emp_ID)) Then
         m_Emp_ID = value
         NotifyPropertyChanged("Emp_ID")
       End If
     End If

  End Set
End Property
Public Property Login_DT As Global.System.Nullable(Of Date)
  Get
    Return m_Login_DT
  End Get
  Set
     If (value.HasValue And Not m_Login_DT.HasValue) Then
       m_Login_DT = value
       NotifyPropertyChanged("Login_DT")
       Return
     End If
     
     If (Not value.HasValue And m_Login_DT.HasValue) Then
       m_Login_DT = value
       NotifyPropertyChanged("Login_DT")
       Return
     End If
     
     If (value.HasValue AndAlso m_Login_DT.HasValue) Then
       ' Date equality compares ticks only, so a value that differs from the stored one just in
       ' its DateTimeKind is treated as unchanged and the old Kind is kept.
       If (Not value.Equals(m_Login_DT)) Then
         m_Login_DT = value
         NotifyPropertyChanged("Login_DT")
       End If
     End If

  End Set
End Property
Public Property LogOut_DT As Global.System.Nullable(Of Date)
  Get
    Return m_LogOut_DT
  End Get
  Set
     ' Moving from a time back to Nothing is a change, so it stores Nothing and notifies.
     If (value.HasValue And Not m_LogOut_DT.HasValue) Then
       m_LogOut_DT = value
       NotifyPropertyChanged("LogOut_DT")
       Return
     End If
     
     If (Not value.HasValue And m_LogOut_DT.HasValue) Then
       m_LogOut_DT = value
       NotifyPropertyChanged("LogOut_DT")
       Return
     End If
     
     If (value.HasValue AndAlso m_LogOut_DT.HasValue) Then
       If (Not value.Equals(m_LogOut_DT)) Then
         m_LogOut_DT = value
         NotifyPropertyChanged("LogOut_DT")
       End If
     End If

  End Set
End Property
Public Property Computer_Name_TX As String
  Get
    Return m_Computer_Name_TX
  End Get
  Set
     ' String setters treat Nothing and the empty string as the same empty state through
     ' IsNullOrEmpty. Example: current Nothing and value empty string match none of the three
     ' tests, so the field stays Nothing and nothing fires. Current "PC1" and value empty string
     ' take the second branch and store the empty string.
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Computer_Name_TX)) Then
       m_Computer_Name_TX = value
       NotifyPropertyChanged("Computer_Name_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Computer_Name_TX) And String.IsNullOrEmpty(value)) Then
       m_Computer_Name_TX = value
       NotifyPropertyChanged("Computer_Name_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Computer_Name_TX)) Then
       ' String.Equals here is ordinal and case sensitive, so "pc1" replacing "PC1" counts as a
       ' change and notifies.
       If (Not value.Equals(m_Computer_Name_TX)) Then
         m_Computer_Name_TX = value
         NotifyPropertyChanged("Computer_Name_TX")
       End If
     End If

  End Set
End Property
Public Property IP_Address_TX As String
  Get
    Return m_IP_Address_TX
  End Get
  Set
     ' No format check is made; any non-empty text is stored as given.
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_IP_Address_TX)) Then
       m_IP_Address_TX = value
       NotifyPropertyChanged("IP_Address_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_IP_Address_TX) And String.IsNullOrEmpty(value)) Then
       m_IP_Address_TX = value
       NotifyPropertyChanged("IP_Address_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_IP_Address_TX)) Then
       If (Not value.Equals(m_IP_Address_TX)) Then
         m_IP_Address_TX = value
         NotifyPropertyChanged("IP_Address_TX")
       End If
     End If

  End Set
End Property
Public Property Creat_DT As Global.System.Nullable(Of Date)
  Get
    Return m_Creat_DT
  End Get
  Set
     If (value.HasValue And Not m_Creat_DT.HasValue) Then
       m_Creat_DT = value
       NotifyPropertyChanged("Creat_DT")
       Return
     End If
     
     If (Not value.HasValue And m_Creat_DT.HasValue) Then
       m_Creat_DT = value
       NotifyPropertyChanged("Creat_DT")
       Return
     End If
     
     If (value.HasValue AndAlso m_Creat_DT.HasValue) Then
       If (Not value.Equals(m_Creat_DT)) Then
         m_Creat_DT = value
         NotifyPropertyChanged("Creat_DT")
       End If
     End If

  End Set
End Property
''' <summary>
''' The audit values are only stored here; nothing in this class stamps them when other fields
''' change.
''' </summary>
Public Property Creat_BY As String
  Get
    Return m_Creat_BY
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY)) Then
       m_Creat_BY = value
       NotifyPropertyChanged("Creat_BY")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value)) Then
       m_Creat_BY = value
       NotifyPropertyChanged("Creat_BY")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY)) Then
       If (Not value.Equals(m_Creat_BY)) Then
         m_Creat_BY = value
         NotifyPropertyChanged("Creat_BY")
       End If
     End If

  End Set
End Property
Public Property Mod_DT As Global.System.Nullable(Of Date)
  Get
    Return m_Mod_DT
  End Get
  Set
     If (value.HasValue And Not m_Mod_DT.HasValue) Then
       m_Mod_DT = value
       NotifyPropertyChanged("Mod_DT")
       Return
     End If
     
     If (Not value.HasValue And m_Mod_DT.HasValue) Then
       m_Mod_DT = value
       NotifyPropertyChanged("Mod_DT")
       Return
     End If
     
     If (value.HasValue AndAlso m_Mod_DT.HasValue) Then
       If (Not value.Equals(m_Mod_DT)) Then
         m_Mod_DT = value
         NotifyPropertyChanged("Mod_DT")
       End If
     End If

  End Set
End Property
Public Property Mod_BY As String
  Get
    Return m_Mod_BY
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY)) Then
       m_Mod_BY = value
       NotifyPropertyChanged("Mod_BY")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value)) Then
       m_Mod_BY = value
       NotifyPropertyChanged("Mod_BY")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY)) Then
       If (Not value.Equals(m_Mod_BY)) Then
         m_Mod_BY = value
         NotifyPropertyChanged("Mod_BY")
       End If
     End If

  End Set
End Property
Public Property Last_Query_DT As Global.System.Nullable(Of Date)
  Get
    Return m_Last_Query_DT
  End Get
  Set
     If (value.HasValue And Not m_Last_Query_DT.HasValue) Then
       m_Last_Query_DT = value
       NotifyPropertyChanged("Last_Query_DT")
       Return
     End If
     
     If (Not value.HasValue And m_Last_Query_DT.HasValue) Then
       m_Last_Query_DT = value
       NotifyPropertyChanged("Last_Query_DT")
       Return
     End If
     
     ' Any tick difference counts. Example: two times one tick apart are different and notify.
     If (value.HasValue AndAlso m_Last_Query_DT.HasValue) Then
       If (Not value.Equals(m_Last_Query_DT)) Then
         m_Last_Query_DT = value
         NotifyPropertyChanged("Last_Query_DT")
       End If
     End If

  End Set
End Property
Public Property Active_YN As String
  Get
    Return m_Active_YN
  End Get
  Set
     ' Not restricted to particular letters, and the comparison is case sensitive. Example: "y"
     ' replacing "Y" notifies and stores "y".
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Active_YN)) Then
       m_Active_YN = value
       NotifyPropertyChanged("Active_YN")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Active_YN) And String.IsNullOrEmpty(value)) Then
       m_Active_YN = value
       NotifyPropertyChanged("Active_YN")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Active_YN)) Then
       If (Not value.Equals(m_Active_YN)) Then
         m_Active_YN = value
         NotifyPropertyChanged("Active_YN")
       End If
     End If

  End Set
End Property
Public Property Session_Hash_TX As String
  Get
    Return m_Session_Hash_TX
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Session_Hash_TX)) Then
       m_Session_Hash_TX = value
       NotifyPropertyChanged("Session_Hash_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Session_Hash_TX) And String.IsNullOrEmpty(value)) Then
       m_Session_Hash_TX = value
       NotifyPropertyChanged("Session_Hash_TX")
       Return
     End If
     
     ' Compared as opaque text with the same ordinal rule; no parsing or length check.
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Session_Hash_TX)) Then
       If (Not value.Equals(m_Session_Hash_TX)) Then
         m_Session_Hash_TX = value
         NotifyPropertyChanged("Session_Hash_TX")
       End If
     End If

  End Set
End Property
Public Property Windows_User_TX As String
  Get
    Return m_Windows_User_TX
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Windows_User_TX)) Then
       m_Windows_User_TX = value
       NotifyPropertyChanged("Windows_User_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Windows_User_TX) And String.IsNullOrEmpty(value)) Then
       m_Windows_User_TX = value
       NotifyPropertyChanged("Windows_User_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Windows_User_TX)) Then
       If (Not value.Equals(m_Windows_User_TX)) Then
         m_Windows_User_TX = value
         NotifyPropertyChanged("Windows_User_TX")
       End If
     End If

  End Set
End Property
Public Property Session_Code_TX As String
  Get
    Return m_Session_Code_TX
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Session_Code_TX)) Then
       m_Session_Code_TX = value
       NotifyPropertyChanged("Session_Code_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Session_Code_TX) And String.IsNullOrEmpty(value)) Then
       m_Session_Code_TX = value
       NotifyPropertyChanged("Session_Code_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Session_Code_TX)) Then
       If (Not value.Equals(m_Session_Code_TX)) Then
         m_Session_Code_TX = value
         NotifyPropertyChanged("Session_Code_TX")
       End If
     End If

  End Set
End Property
Public Property Logout_Reason_TX As String
  Get
    Return m_Logout_Reason_TX
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Logout_Reason_TX)) Then
       m_Logout_Reason_TX = value
       NotifyPropertyChanged("Logout_Reason_TX")
       Return
     End If
     
     ' Example: current "Timeout" with value Nothing takes this branch and stores Nothing. Current
     ' "Timeout" with an empty string stores the empty string, so the field can hold either empty
     ' form depending on which was set last.
     If (Not String.IsNullOrEmpty(m_Logout_Reason_TX) And String.IsNullOrEmpty(value)) Then
       m_Logout_Reason_TX = value
       NotifyPropertyChanged("Logout_Reason_TX")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Logout_Reason_TX)) Then
       If (Not value.Equals(m_Logout_Reason_TX)) Then
         m_Logout_Reason_TX = value
         NotifyPropertyChanged("Logout_Reason_TX")
       End If
     End If

  End Set
End Property
Public Property Name As String
  Get
    Return m_Name
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name)) Then
       m_Name = value
       NotifyPropertyChanged("Name")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_Name) And String.IsNullOrEmpty(value)) Then
       m_Name = value
       NotifyPropertyChanged("Name")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name)) Then
       If (Not value.Equals(m_Name)) Then
         m_Name = value
         NotifyPropertyChanged("Name")
       End If
     End If

  End Set
End Property
Public Property UserName As String
  Get
    Return m_UserName
  End Get
  Set
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UserName)) Then
       m_UserName = value
       NotifyPropertyChanged("UserName")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_UserName) And String.IsNullOrEmpty(value)) Then
       m_UserName = value
       NotifyPropertyChanged("UserName")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UserName)) Then
       If (Not value.Equals(m_UserName)) Then
         m_UserName = value
         NotifyPropertyChanged("UserName")
       End If
     End If

  End Set
End Property
Public Property UserNum As String
  Get
    Return m_UserNum
  End Get
  Set
     ' Kept as text, so "007" and "7" are different values and replacing one with the other
     ' notifies.
     If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UserNum)) Then
       m_UserNum = value
       NotifyPropertyChanged("UserNum")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(m_UserNum) And String.IsNullOrEmpty(value)) Then
       m_UserNum = value
       NotifyPropertyChanged("UserNum")
       Return
     End If
     
     If (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UserNum)) Then
       If (Not value.Equals(m_UserNum)) Then
         m_UserNum = value
         NotifyPropertyChanged("UserNum")
       End If
     End If

  End Set
End Property

''' <summary>
''' Each Original property returns the value last copied in by AcceptChanges, independent of
''' BeginEdit and CancelEdit.
''' </summary>
Public ReadOnly Property OriginalManager_Session_ID As Global.System.Nullable(Of Decimal)
  Get
    Return m_OrgManager_Session_ID
  End Get
End Property
Public ReadOnly Property OriginalStore_ID As Global.System.Nullable(Of Decimal)
  Get
    Return m_OrgStore_ID
  End Get
End Property
Public ReadOnly Property OriginalEmp_ID As Global.System.Nullable(Of Decimal)
  Get
    Return m_OrgEmp_ID
  End Get
End Property
Public ReadOnly Property OriginalLogin_DT As Global.System.Nullable(Of Date)
  Get
    Return m_OrgLogin_DT
  End Get
End Property
Public ReadOnly Property OriginalLogOut_DT As Global.System.Nullable(Of Date)
  Get
    Return m_OrgLogOut_DT
  End Get
End Property
Public ReadOnly Property OriginalComputer_Name_TX As String
  Get
    Return m_OrgComputer_Name_TX
  End Get
End Property
Public ReadOnly Property OriginalIP_Address_TX As String
  Get
    Return m_OrgIP_Address_TX
  End Get
End Property
Public ReadOnly Property OriginalCreat_DT As Global.System.Nullable(Of Date)
  Get
    Return m_OrgCreat_DT
  End Get
End Property
Public ReadOnly Property OriginalCreat_BY As String
  Get
    Return m_OrgCreat_BY
  End Get
End Property
Public ReadOnly Property OriginalMod_DT As Global.System.Nullable(Of Date)
  Get
    Return m_OrgMod_DT
  End Get
End Property
Public ReadOnly Property OriginalMod_BY As String
  Get
    Return m_OrgMod_BY
  End Get
End Property
Public ReadOnly Property OriginalLast_Query_DT As Global.System.Nullable(Of Date)
  Get
    Return m_OrgLast_Query_DT
  End Get
End Property
Public ReadOnly Property OriginalActive_YN As String
  Get
    Return m_OrgActive_YN
  End Get
End Property
Public ReadOnly Property OriginalSession_Hash_TX As String
  Get
    Return m_OrgSession_Hash_TX
  End Get
End Property
Public ReadOnly Property OriginalWindows_User_TX As String
  Get
    Return m_OrgWindows_User_TX
  End Get
End Property
Public ReadOnly Property OriginalSession_Code_TX As String
  Get
    Return m_OrgSession_Code_TX
  End Get
End Property
Public ReadOnly Property OriginalLogout_Reason_TX As String
  Get
    Return m_OrgLogout_Reason_TX
  End Get
End Property
Public ReadOnly Property OriginalName As String
  Get
    Return m_OrgName
  End Get
End Property
Public ReadOnly Property OriginalUserName As String
  Get
    Return m_OrgUserName
  End Get
End Property
Public ReadOnly Property OriginalUserNum As String
  Get
    Return m_OrgUserNum
  End Get
End Property
''' <summary>
''' Boxing the Nullable yields Nothing when Manager_Session_ID has no value, otherwise a boxed
''' Decimal.
''' </summary>
Public Overrides ReadOnly Property PkId As Object
   Get
      Return Manager_Session_ID
   End Get
End Property

''' <summary>
''' Loads and accepts in one step, so the loaded values become the Original baseline.
''' </summary>
Public Overloads Sub LoadDataFromDto(dto As PosCommon.dtoManagerSession)
   LoadDataFromDto(dto, True)
End Sub

Public Overloads Sub LoadDataFromDto(dto As PosCommon.dtoManagerSession, Accept As Boolean)
   ' StartDataLoad and EndDataLoad bracket the setter calls below. Each setter still applies its
   ' own change check before calling NotifyPropertyChanged.
   StartDataLoad()

   m_Dto = dto

   ' dto must not be Nothing. Otherwise the first member access here throws NullReferenceException
   ' after StartDataLoad has run and before EndDataLoad.
   DtoGUID = dto.DtoGUID
   IsDeleted = dto.IsDeleted
   ' Values pass through the setters. A Nothing in the dto therefore leaves an empty string
   ' already held, an empty string leaves a held Nothing, and an equal value raises no
   ' notification.
   Manager_Session_ID = dto.Manager_Session_ID
   Store_ID = dto.Store_ID
   Emp_ID = dto.Emp_ID
   Login_DT = dto.Login_DT
   LogOut_DT = dto.LogOut_DT
   Computer_Name_TX = dto.Computer_Name_TX
   IP_Address_TX = dto.IP_Address_TX
   Creat_DT = dto.Creat_DT
   Creat_BY = dto.Creat_BY
   Mod_DT = dto.Mod_DT
   Mod_BY = dto.Mod_BY
   Last_Query_DT = dto.Last_Query_DT
   Active_YN = dto.Active_YN
   Session_Hash_TX = dto.Session_Hash_TX
   Windows_User_TX = dto.Windows_User_TX
   Session_Code_TX = dto.Session_Code_TX
   Logout_Reason_TX = dto.Logout_Reason_TX
   Name = dto.Name
   UserName = dto.UserName
   UserNum = dto.UserNum

   EndDataLoad()

   ' Accepting after EndDataLoad makes the Org copies match what was just loaded. Passing False
   ' keeps the previous baseline, so the load shows up as differences against the Original
   ' properties.
   If Accept Then
       AcceptChanges()    
   End If

   ' Child dtos load only after this object's own fields and, when accepted, its baseline are in
   ' place.
   LoadDataInChildDtos()

End Sub

Public Function GetDto() As PosCommon.dtoManagerSession

    ' A new dto is built on every call and replaces the reference kept from LoadDataFromDto, so
    ' each caller gets an object not shared with earlier calls.
    m_Dto = New PosCommon.dtoManagerSession

   m_Dto.DtoGUID = DtoGUID
   m_Dto.IsDeleted = IsDeleted
   ' IsInserted wins. An inserted object that also has changes is sent with only IsInserted set,
   ' and HasChanges left at the new dto's default.
   If (IsInserted) Then
      m_Dto.IsInserted = True
   ElseIf (HasChanges) Then
      m_Dto.HasChanges = True
   End If
   m_Dto.Manager_Session_ID = Manager_Session_ID
   m_Dto.Store_ID = Store_ID
   m_Dto.Emp_ID = Emp_ID
   m_Dto.Login_DT = Login_DT
   m_Dto.LogOut_DT = LogOut_DT
   m_Dto.Computer_Name_TX = Computer_Name_TX
   m_Dto.IP_Address_TX = IP_Address_TX
   m_Dto.Creat_DT = Creat_DT
   m_Dto.Creat_BY = Creat_BY
   m_Dto.Mod_DT = Mod_DT
   m_Dto.Mod_BY = Mod_BY
   m_Dto.Last_Query_DT = Last_Query_DT
   m_Dto.Active_YN = Active_YN
   m_Dto.Session_Hash_TX = Session_Hash_TX
   m_Dto.Windows_User_TX = Windows_User_TX
   m_Dto.Session_Code_TX = Session_Code_TX
   m_Dto.Logout_Reason_TX = Logout_Reason_TX
   m_Dto.Name = Name
   m_Dto.UserName = UserName
   m_Dto.UserNum = UserNum

   ' Runs after m_Dto points at the new dto, so anything reading m_Dto during this call sees this
   ' one.
   GetChildDtos()

   Return m_Dto

End Function

''' <summary>
''' Builds the copy through the parameterless constructor and the setters, so LoadNew runs first and
''' each value passes the usual change checks. The clone gets a new DtoGUID; IsDeleted, ParentList,
''' the Original baseline and the edit snapshot are not copied. Example: a source Computer_Name_TX
''' of Nothing leaves whatever LoadNew put there when that is also empty.
''' </summary>
Public Function GetClone() As ManagerSession
   Return New ManagerSession() With
   {
      .DtoGUID = System.Guid.NewGuid(),
      .Manager_Session_ID = Manager_Session_ID,
      .Store_ID = Store_ID,
      .Emp_ID = Emp_ID,
      .Login_DT = Login_DT,
      .LogOut_DT = LogOut_DT,
      .Computer_Name_TX = Computer_Name_TX,
      .IP_Address_TX = IP_Address_TX,
      .Creat_DT = Creat_DT,
      .Creat_BY = Creat_BY,
      .Mod_DT = Mod_DT,
      .Mod_BY = Mod_BY,
      .Last_Query_DT = Last_Query_DT,
      .Active_YN = Active_YN,
      .Session_Hash_TX = Session_Hash_TX,
      .Windows_User_TX = Windows_User_TX,
      .Session_Code_TX = Session_Code_TX,
      .Logout_Reason_TX = Logout_Reason_TX,
      .Name = Name,
      .UserName = UserName,
      .UserNum = UserNum
   }
End Function

End Class
