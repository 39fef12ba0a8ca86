' Represents one security log record as a bindable business object, holding its column values in
' three parallel sets of fields: current values, a snapshot taken by BeginEdit (Old), and the last
' accepted values (Org). Values arrive through LoadDataFromDto, which assigns them through the
' property setters between the inherited StartDataLoad and EndDataLoad calls and can then accept
' them. Values leave through GetDto, which builds a new dtoSecurityLog carrying the values and the
' inserted, changed and deleted flags. BeginEdit and CancelEdit form a pair that snapshots and
' restores the current set, and AcceptChanges copies the current set into the Org set. Each setter
' raises NotifyPropertyChanged only when the stored value really changes under its null or empty
' rules.
Imports PosCommon
Imports System.ComponentModel
Imports GalriVik

''' <summary>
''' Each of the seventeen columns has a current field, an Old field and an Org field, and each
''' column is listed by hand in the constructor, AcceptChanges, BeginEdit, CancelEdit, the property
''' region, LoadDataFromDto, GetDto and GetClone. Adding a column means touching every one of those
''' places.
''' </summary>
Public Class SecurityLog
    Inherits BaseBizDataObject

#Region " Member Variables "

    ''' <summary>
    ''' Identifier carried to and from the transfer object. LoadDataFromDto sets it from the dto and
    ''' GetDto writes it back out. GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the transfer object most recently loaded or built. GetDto replaces it with a new
    ''' instance on every call.
    ''' </summary>
    Private m_Dto As dtoSecurityLog

    ''' <summary>
    ''' Current values. The public properties read and write these fields, and CancelEdit restores
    ''' them from the Old set.
    ''' </summary>
    Private m_Security_Log_ID As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_User_ID As Nullable(Of Decimal)
    Private m_UserName_TX As String
    Private m_Log_Date_Time_DT As Nullable(Of Date)
    Private m_Event_TX As String
    Private m_Description_TX As String
    Private m_Result_TX As String
    Private m_Reg_NR As Nullable(Of Decimal)
    Private m_IP_Address_TX As String
    Private m_Cashier_Time_ID As Nullable(Of Decimal)
    Private m_Log_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Snapshot of the current values. Only BeginEdit fills it, and only when no edit is in
    ''' progress. CancelEdit reads it back.
    ''' </summary>
    Private m_OldSecurity_Log_ID As Nullable(Of Decimal)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldUser_ID As Nullable(Of Decimal)
    Private m_OldUserName_TX As String
    Private m_OldLog_Date_Time_DT As Nullable(Of Date)
    Private m_OldEvent_TX As String
    Private m_OldDescription_TX As String
    Private m_OldResult_TX As String
    Private m_OldReg_NR As Nullable(Of Decimal)
    Private m_OldIP_Address_TX As String
    Private m_OldCashier_Time_ID As Nullable(Of Decimal)
    Private m_OldLog_ID As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Last accepted values, exposed read-only through the Original properties. Only AcceptChanges
    ''' writes them, so they stay Nothing on an object that has never been accepted.
    ''' </summary>
    Private m_OrgSecurity_Log_ID As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgUser_ID As Nullable(Of Decimal)
    Private m_OrgUserName_TX As String
    Private m_OrgLog_Date_Time_DT As Nullable(Of Date)
    Private m_OrgEvent_TX As String
    Private m_OrgDescription_TX As String
    Private m_OrgResult_TX As String
    Private m_OrgReg_NR As Nullable(Of Decimal)
    Private m_OrgIP_Address_TX As String
    Private m_OrgCashier_Time_ID As Nullable(Of Decimal)
    Private m_OrgLog_ID As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Friend so that the collection can set it directly. CancelEdit uses it to remove a new,
    ''' cancelled object from its list.
    ''' </summary>
    Friend m_ParentList As SecurityLogCollection

#End Region

#Region "constructors"

    ''' <summary>
    ''' Runs the inherited LoadNew. The full constructor below does not call it.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the fields directly rather than through the properties, so no property-changed
    ''' notifications are raised. The Old and Org sets stay Nothing until BeginEdit or AcceptChanges
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal nSecurity_Log_ID As Nullable(Of Decimal), _
                    ByVal nStore_ID As Nullable(Of Decimal), _
                    ByVal nUser_ID As Nullable(Of Decimal), _
                    ByVal nUserName_TX As String, _
                    ByVal nLog_Date_Time_DT As Nullable(Of Date), _
                    ByVal nEvent_TX As String, _
                    ByVal nDescription_TX As String, _
                    ByVal nResult_TX As String, _
                    ByVal nReg_NR As Nullable(Of Decimal), _
                    ByVal nIP_Address_TX As String, _
                    ByVal nCashier_Time_ID As Nullable(Of Decimal), _
                    ByVal nLog_ID As Nullable(Of Decimal), _
                    ByVal nCreat_DT As Nullable(Of Date), _
                    ByVal nCreat_BY As String, _
                    ByVal nMod_DT As Nullable(Of Date), _
                    ByVal nMod_BY As String, _
                    ByVal nActiv_YN As String)

        m_Security_Log_ID = nSecurity_Log_ID
        m_Store_ID = nStore_ID
        m_User_ID = nUser_ID
        m_UserName_TX = nUserName_TX
        m_Log_Date_Time_DT = nLog_Date_Time_DT
        m_Event_TX = nEvent_TX
        m_Description_TX = nDescription_TX
        m_Result_TX = nResult_TX
        m_Reg_NR = nReg_NR
        m_IP_Address_TX = nIP_Address_TX
        m_Cashier_Time_ID = nCashier_Time_ID
        m_Log_ID = nLog_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

#End Region

    ''' <summary>
    ''' Same field as m_ParentList. Assigning it here does not add the object to the collection.
    ''' </summary>
    Public Property ParentList() As SecurityLogCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As SecurityLogCollection)
            m_ParentList = Value
        End Set
    End Property

#Region "public methods"

    ''' <summary>
    ''' Commits the current values as the originals seen through the Original properties. The copy
    ''' is made before the base call, so the Org set is already up to date when the inherited accept
    ''' logic runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgSecurity_Log_ID = m_Security_Log_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgUser_ID = m_User_ID
        m_OrgUserName_TX = m_UserName_TX
        m_OrgLog_Date_Time_DT = m_Log_Date_Time_DT
        m_OrgEvent_TX = m_Event_TX
        m_OrgDescription_TX = m_Description_TX
        m_OrgResult_TX = m_Result_TX
        m_OrgReg_NR = m_Reg_NR
        m_OrgIP_Address_TX = m_IP_Address_TX
        m_OrgCashier_Time_ID = m_Cashier_Time_ID
        m_OrgLog_ID = m_Log_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Snapshots the current values only on the first call of an edit. For example, with Store_ID
    ''' at 5, a caller runs BeginEdit, sets Store_ID to 7 and runs BeginEdit again. A later
    ''' CancelEdit restores 5, not 7, because the second call skipped the snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then

            m_OldSecurity_Log_ID = m_Security_Log_ID
            m_OldStore_ID = m_Store_ID
            m_OldUser_ID = m_User_ID
            m_OldUserName_TX = m_UserName_TX
            m_OldLog_Date_Time_DT = m_Log_Date_Time_DT
            m_OldEvent_TX = m_Event_TX
            m_OldDescription_TX = m_Description_TX
            m_OldResult_TX = m_Result_TX
            m_OldReg_NR = m_Reg_NR
            m_OldIP_Address_TX = m_IP_Address_TX
            m_OldCashier_Time_ID = m_Cashier_Time_ID
            m_OldLog_ID = m_Log_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN

        End If

        ' Set after the snapshot, so the guard above stops later calls from overwriting the
        ' snapshot until CancelEdit clears the flag.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the snapshot only while an edit is open. The fields are assigned directly, so
    ''' restored values raise no property-changed notification.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then

            m_Security_Log_ID = m_OldSecurity_Log_ID
            m_Store_ID = m_OldStore_ID
            m_User_ID = m_OldUser_ID
            m_UserName_TX = m_OldUserName_TX
            m_Log_Date_Time_DT = m_OldLog_Date_Time_DT
            m_Event_TX = m_OldEvent_TX
            m_Description_TX = m_OldDescription_TX
            m_Result_TX = m_OldResult_TX
            m_Reg_NR = m_OldReg_NR
            m_IP_Address_TX = m_OldIP_Address_TX
            m_Cashier_Time_ID = m_OldCashier_Time_ID
            m_Log_ID = m_OldLog_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' This check runs whether or not an edit was open. A new object that has a parent list is
        ' removed from that list on every cancel.
        If m_NewObject And Not m_ParentList Is Nothing Then

            m_ParentList.Remove(Me)

        End If


        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region

#Region " public Properties "

    ''' <summary>
    ''' Plain accessor with no change notification.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing when the field is empty and the value otherwise, which gives the
    ''' same result as returning the field itself.
    ''' </summary>
    Public Property Security_Log_ID() As Nullable(Of Decimal)
        Get
            If m_Security_Log_ID.HasValue = False Then Return Nothing
            Return m_Security_Log_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Assigns and notifies in three cases only: empty to set, set to empty, or set to a
            ' different value. Setting 12 over 12, or Nothing over Nothing, changes nothing and
            ' raises no event. Setting Nothing over 12 clears the field and notifies.
            If Value.HasValue = True AndAlso m_Security_Log_ID.HasValue = False Then
                m_Security_Log_ID = Value
                NotifyPropertyChanged("Security_Log_ID")
            ElseIf m_Security_Log_ID.HasValue = True AndAlso Value.HasValue = False Then
                m_Security_Log_ID = Value
                NotifyPropertyChanged("Security_Log_ID")
            ElseIf Value.HasValue = True AndAlso m_Security_Log_ID.HasValue = True AndAlso Not Value.Equals(m_Security_Log_ID) Then
                m_Security_Log_ID = Value
                NotifyPropertyChanged("Security_Log_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-branch rule as Security_Log_ID: a notification fires only when the
    ''' value actually changes.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If m_Store_ID.HasValue = False Then Return Nothing
            Return m_Store_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True AndAlso m_Store_ID.HasValue = False Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue = True AndAlso Value.HasValue = False Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue = True AndAlso m_Store_ID.HasValue = True AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule. Assigning the value the field already holds is a no-op, which keeps repeated
    ''' loads from raising events.
    ''' </summary>
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            If m_User_ID.HasValue = False Then Return Nothing
            Return m_User_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True AndAlso m_User_ID.HasValue = False Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID.HasValue = True AndAlso Value.HasValue = False Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            ElseIf Value.HasValue = True AndAlso m_User_ID.HasValue = True AndAlso Not Value.Equals(m_User_ID) Then
                m_User_ID = Value
                NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' In the string setters, Nothing and the empty string count as the same value. Assigning ""
    ''' while the field is Nothing matches no branch, so the field stays Nothing and nothing is
    ''' raised.
    ''' </summary>
    Public Property UserName_TX() As String
        Get
            Return m_UserName_TX
        End Get
        Set(ByVal Value As String)
            ' Handles the empty-to-filled case. Both operands are plain IsNullOrEmpty checks, so
            ' evaluating both has no side effect.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserName_TX) Then
                m_UserName_TX = Value
                NotifyPropertyChanged("UserName_TX")
            ElseIf Not String.IsNullOrEmpty(m_UserName_TX) And String.IsNullOrEmpty(Value) Then
                m_UserName_TX = Value
                NotifyPropertyChanged("UserName_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserName_TX) AndAlso Not Value.Equals(m_UserName_TX) Then
                m_UserName_TX = Value
                NotifyPropertyChanged("UserName_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date values are compared with Date.Equals. Two Dates that compare equal leave the field
    ''' unchanged and raise no notification.
    ''' </summary>
    Public Property Log_Date_Time_DT() As Nullable(Of Date)
        Get
            If m_Log_Date_Time_DT.HasValue = False Then Return Nothing
            Return m_Log_Date_Time_DT.Value
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue = True AndAlso m_Log_Date_Time_DT.HasValue = False Then
                m_Log_Date_Time_DT = Value
                NotifyPropertyChanged("Log_Date_Time_DT")
            ElseIf m_Log_Date_Time_DT.HasValue = True AndAlso Value.HasValue = False Then
                m_Log_Date_Time_DT = Value
                NotifyPropertyChanged("Log_Date_Time_DT")
            ElseIf Value.HasValue = True AndAlso m_Log_Date_Time_DT.HasValue = True AndAlso Not Value.Equals(m_Log_Date_Time_DT) Then
                m_Log_Date_Time_DT = Value
                NotifyPropertyChanged("Log_Date_Time_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-or-empty rule as UserName_TX. Clearing a filled value to either Nothing
    ''' or "" stores the value passed in and notifies.
    ''' </summary>
    Public Property Event_TX() As String
        Get
            Return m_Event_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Event_TX) Then
                m_Event_TX = Value
                NotifyPropertyChanged("Event_TX")
            ElseIf Not String.IsNullOrEmpty(m_Event_TX) And String.IsNullOrEmpty(Value) Then
                m_Event_TX = Value
                NotifyPropertyChanged("Event_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Event_TX) AndAlso Not Value.Equals(m_Event_TX) Then
                m_Event_TX = Value
                NotifyPropertyChanged("Event_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rule as the other string properties. The raised name must match the
    ''' property name exactly, because it is passed as a literal.
    ''' </summary>
    Public Property Description_TX() As String
        Get
            Return m_Description_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Description_TX) Then
                m_Description_TX = Value
                NotifyPropertyChanged("Description_TX")
            ElseIf Not String.IsNullOrEmpty(m_Description_TX) And String.IsNullOrEmpty(Value) Then
                m_Description_TX = Value
                NotifyPropertyChanged("Description_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Description_TX) AndAlso Not Value.Equals(m_Description_TX) Then
                m_Description_TX = Value
                NotifyPropertyChanged("Description_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same string rule. Whitespace is not treated as empty, so "  " over Nothing is
    ''' stored and notifies.
    ''' </summary>
    Public Property Result_TX() As String
        Get
            Return m_Result_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Result_TX) Then
                m_Result_TX = Value
                NotifyPropertyChanged("Result_TX")
            ElseIf Not String.IsNullOrEmpty(m_Result_TX) And String.IsNullOrEmpty(Value) Then
                m_Result_TX = Value
                NotifyPropertyChanged("Result_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Result_TX) AndAlso Not Value.Equals(m_Result_TX) Then
                m_Result_TX = Value
                NotifyPropertyChanged("Result_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable rule as Security_Log_ID.
    ''' </summary>
    Public Property Reg_NR() As Nullable(Of Decimal)
        Get
            If m_Reg_NR.HasValue = False Then Return Nothing
            Return m_Reg_NR.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True AndAlso m_Reg_NR.HasValue = False Then
                m_Reg_NR = Value
                NotifyPropertyChanged("Reg_NR")
            ElseIf m_Reg_NR.HasValue = True AndAlso Value.HasValue = False Then
                m_Reg_NR = Value
                NotifyPropertyChanged("Reg_NR")
            ElseIf Value.HasValue = True AndAlso m_Reg_NR.HasValue = True AndAlso Not Value.Equals(m_Reg_NR) Then
                m_Reg_NR = Value
                NotifyPropertyChanged("Reg_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rule. The text is stored as given, without trimming or validation.
    ''' </summary>
    Public Property IP_Address_TX() As String
        Get
            Return m_IP_Address_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_IP_Address_TX) Then
                m_IP_Address_TX = Value
                NotifyPropertyChanged("IP_Address_TX")
            ElseIf Not String.IsNullOrEmpty(m_IP_Address_TX) And String.IsNullOrEmpty(Value) Then
                m_IP_Address_TX = Value
                NotifyPropertyChanged("IP_Address_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_IP_Address_TX) AndAlso Not Value.Equals(m_IP_Address_TX) Then
                m_IP_Address_TX = Value
                NotifyPropertyChanged("IP_Address_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable rule. Setting Nothing over a value clears the field and notifies.
    ''' </summary>
    Public Property Cashier_Time_ID() As Nullable(Of Decimal)
        Get
            If m_Cashier_Time_ID.HasValue = False Then Return Nothing
            Return m_Cashier_Time_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True AndAlso m_Cashier_Time_ID.HasValue = False Then
                m_Cashier_Time_ID = Value
                NotifyPropertyChanged("Cashier_Time_ID")
            ElseIf m_Cashier_Time_ID.HasValue = True AndAlso Value.HasValue = False Then
                m_Cashier_Time_ID = Value
                NotifyPropertyChanged("Cashier_Time_ID")
            ElseIf Value.HasValue = True AndAlso m_Cashier_Time_ID.HasValue = True AndAlso Not Value.Equals(m_Cashier_Time_ID) Then
                m_Cashier_Time_ID = Value
                NotifyPropertyChanged("Cashier_Time_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable rule.
    ''' </summary>
    Public Property Log_ID() As Nullable(Of Decimal)
        Get
            If m_Log_ID.HasValue = False Then Return Nothing
            Return m_Log_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True AndAlso m_Log_ID.HasValue = False Then
                m_Log_ID = Value
                NotifyPropertyChanged("Log_ID")
            ElseIf m_Log_ID.HasValue = True AndAlso Value.HasValue = False Then
                m_Log_ID = Value
                NotifyPropertyChanged("Log_ID")
            ElseIf Value.HasValue = True AndAlso m_Log_ID.HasValue = True AndAlso Not Value.Equals(m_Log_ID) Then
                m_Log_ID = Value
                NotifyPropertyChanged("Log_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable Date rule as Log_Date_Time_DT.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue = False Then Return Nothing
            Return m_Creat_DT.Value
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue = True AndAlso m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True AndAlso Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same string rule.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable Date rule.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue = False Then Return Nothing
            Return m_Mod_DT.Value
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue = True AndAlso m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True AndAlso Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same string rule.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rule. Any non-empty text is accepted, because the setter does not check
    ''' the value's contents.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

#End Region

#Region " Original Values "

    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, or Nothing if the object has never
    ''' been accepted.
    ''' </summary>
    Public ReadOnly Property OriginalSecurity_Log_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSecurity_Log_ID
        End Get
    End Property

    ''' <summary>
    ''' Every Original property reads the Org fields directly. CancelEdit and the setters do not
    ''' change them.
    ''' </summary>
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUserName_TX() As String
        Get
            Return m_OrgUserName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLog_Date_Time_DT() As Nullable(Of Date)
        Get
            Return m_OrgLog_Date_Time_DT
        End Get
    End Property

    Public ReadOnly Property OriginalEvent_TX() As String
        Get
            Return m_OrgEvent_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDescription_TX() As String
        Get
            Return m_OrgDescription_TX
        End Get
    End Property

    Public ReadOnly Property OriginalResult_TX() As String
        Get
            Return m_OrgResult_TX
        End Get
    End Property

    Public ReadOnly Property OriginalReg_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_NR
        End Get
    End Property

    Public ReadOnly Property OriginalIP_Address_TX() As String
        Get
            Return m_OrgIP_Address_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCashier_Time_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCashier_Time_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLog_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLog_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ''' <summary>
    ''' Last of the Original properties. Like the others, it changes only when AcceptChanges runs.
    ''' </summary>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Boxes the nullable Security_Log_ID. An empty ID therefore comes back as Nothing rather than
    ''' as a boxed empty Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Security_Log_ID
        End Get
    End Property

#Region " Data Transfer Object Load / GetDto "

    ''' <summary>
    ''' Loads the values and always accepts them, so the Original properties match the loaded values
    ''' afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoSecurityLog)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Assigns through the properties rather than the fields, so each value goes through its
    ''' setter's change rules. A string property that is Nothing stays Nothing when the dto supplies
    ''' "".
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoSecurityLog, _
                               ByVal Accept As Boolean)

        StartDataLoad()

        ' Keeps a reference to the dto passed in.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Security_Log_ID = dto.Security_Log_ID
        Store_ID = dto.Store_ID
        User_ID = dto.User_ID
        UserName_TX = dto.UserName_TX
        Log_Date_Time_DT = dto.Log_Date_Time_DT
        Event_TX = dto.Event_TX
        Description_TX = dto.Description_TX
        Result_TX = dto.Result_TX
        Reg_NR = dto.Reg_NR
        IP_Address_TX = dto.IP_Address_TX
        Cashier_Time_ID = dto.Cashier_Time_ID
        Log_ID = dto.Log_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        ' The load bracket closes before accepting, so AcceptChanges sees the fully loaded state.
        EndDataLoad()

        ' When Accept is False, the Org set keeps its previous values, so the loaded values differ
        ' from what the Original properties report.
        If Accept Then AcceptChanges()

        ' Runs after the optional accept, so child loading always sees the parent's final values.
        LoadDataInChildDtos()

    End Sub ' Load dto

    ''' <summary>
    ''' Builds a new dto on every call rather than reusing the loaded one.
    ''' </summary>
    Public Function GetDto() As dtoSecurityLog

        m_Dto = New dtoSecurityLog

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted object that also has changes gets only
        ' IsInserted set, and HasChanges keeps the dto's default. IsDeleted is copied
        ' independently of both.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Security_Log_ID = Security_Log_ID
        m_Dto.Store_ID = Store_ID
        m_Dto.User_ID = User_ID
        m_Dto.UserName_TX = UserName_TX
        m_Dto.Log_Date_Time_DT = Log_Date_Time_DT
        m_Dto.Event_TX = Event_TX
        m_Dto.Description_TX = Description_TX
        m_Dto.Result_TX = Result_TX
        m_Dto.Reg_NR = Reg_NR
        m_Dto.IP_Address_TX = IP_Address_TX
        m_Dto.Cashier_Time_ID = Cashier_Time_ID
        m_Dto.Log_ID = Log_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Called after every value has been copied onto the new dto.
        GetChildDtos()

        Return m_Dto

    End Function

#End Region

    ''' <summary>
    ''' Builds the copy through the parameterless constructor and the property setters, so LoadNew
    ''' runs and property-changed notifications can fire on the copy. Only the seventeen column
    ''' values are copied. DtoGUID, ParentList, the Old and Org sets and the deleted state are not.
    ''' The copy's fields start as Nothing, so a source value of "" leaves the copy's string as
    ''' Nothing.
    ''' </summary>
    Public Function GetClone() As SecurityLog

        Return New SecurityLog() With {.Security_Log_ID = Security_Log_ID, _
                                       .Store_ID = Store_ID, _
                                       .User_ID = User_ID, _
                                       .UserName_TX = UserName_TX, _
                                       .Log_Date_Time_DT = Log_Date_Time_DT, _
                                       .Event_TX = Event_TX, _
                                       .Description_TX = Description_TX, _
                                       .Result_TX = Result_TX, _
                                       .Reg_NR = Reg_NR, _
                                       .IP_Address_TX = IP_Address_TX, _
                                       .Cashier_Time_ID = Cashier_Time_ID, _
                                       .Log_ID = Log_ID, _
                                       .Creat_DT = Creat_DT, _
                                       .Creat_BY = Creat_BY, _
                                       .Mod_DT = Mod_DT, _
                                       .Mod_BY = Mod_BY, _
                                       .Activ_YN = Activ_YN}

    End Function

End Class
