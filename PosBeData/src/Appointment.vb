' Holds one appointment row as an editable business object that raises property-change
' notifications, keeping three copies of every column: the current value, a snapshot taken when an
' edit begins, and the last accepted value. LoadDataFromDto fills the current values from a
' dtoAppointment through the property setters and, by default, then accepts them as the original
' state. GetDto goes the other way, building a fresh dto that carries insert or change flags.
' BeginEdit, CancelEdit and AcceptChanges move values between the three copies, and a new object
' whose edit is canceled removes itself from its owning AppointmentCollection. Setters notify only
' when the stored value really changes, and string setters treat null and empty as the same value.
Imports PosCommon
Imports System.ComponentModel
Imports GalriVik


Partial Public Class Appointment
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Identifies the dto this object was loaded from or will be sent as. It is copied both ways by
    ''' LoadDataFromDto and GetDto, and GetClone gives each clone a freshly generated value instead.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto loaded or built. Each call to GetDto replaces it with a new instance, so a caller
    ''' that keeps an earlier dto does not see later edits.
    ''' </summary>
    Private m_Dto As dtoAppointment

    ''' <summary>
    ''' Current column values. The public properties read and write these fields. The constructor,
    ''' CancelEdit, BeginEdit and AcceptChanges touch them directly, so those paths raise no change
    ''' notifications.
    ''' </summary>
    Private m_Appointment_ID As Decimal?
    Private m_Type_ID As Decimal?
    Private m_Start_DT As Date?
    Private m_End_DT As Date?
    Private m_All_Day_ID As Decimal?
    Private m_Subject_TX As String
    Private m_Location_TX As String
    Private m_Description_TX As String
    Private m_Status_ID As Decimal?
    Private m_Label_ID As Decimal?
    Private m_Resource_ID As Decimal?
    Private m_Resource_IDs_TX As String
    Private m_Reminder_Info_TX As String
    Private m_Recurrence_Info_TX As String
    Private m_Time_Zone_Id_TX As String
    Private m_CustomField1_TX As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Activ_YN As String
    Private m_Invoice_ID As Decimal?
    Private m_Invoice_Dtl_ID As Decimal?

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session. CancelEdit copies it back into the
    ''' current fields. It is meaningful only while m_Editing is set.
    ''' </summary>
    Private m_OldAppointment_ID As Decimal?
    Private m_OldType_ID As Decimal?
    Private m_OldStart_DT As Date?
    Private m_OldEnd_DT As Date?
    Private m_OldAll_Day_ID As Decimal?
    Private m_OldSubject_TX As String
    Private m_OldLocation_TX As String
    Private m_OldDescription_TX As String
    Private m_OldStatus_ID As Decimal?
    Private m_OldLabel_ID As Decimal?
    Private m_OldResource_ID As Decimal?
    Private m_OldResource_IDs_TX As String
    Private m_OldReminder_Info_TX As String
    Private m_OldRecurrence_Info_TX As String
    Private m_OldTime_Zone_Id_TX As String
    Private m_OldCustomField1_TX As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Date?
    Private m_OldActiv_YN As String
    Private m_OldInvoice_ID As Decimal?
    Private m_OldInvoice_Dtl_ID As Decimal?

    ''' <summary>
    ''' Last accepted values. AcceptChanges fills them, and the Original* properties expose them.
    ''' They stay Nothing until the first AcceptChanges, which includes the one LoadDataFromDto runs
    ''' by default.
    ''' </summary>
    Private m_OrgAppointment_ID As Decimal?
    Private m_OrgType_ID As Decimal?
    Private m_OrgStart_DT As Date?
    Private m_OrgEnd_DT As Date?
    Private m_OrgAll_Day_ID As Decimal?
    Private m_OrgSubject_TX As String
    Private m_OrgLocation_TX As String
    Private m_OrgDescription_TX As String
    Private m_OrgStatus_ID As Decimal?
    Private m_OrgLabel_ID As Decimal?
    Private m_OrgResource_ID As Decimal?
    Private m_OrgResource_IDs_TX As String
    Private m_OrgReminder_Info_TX As String
    Private m_OrgRecurrence_Info_TX As String
    Private m_OrgTime_Zone_Id_TX As String
    Private m_OrgCustomField1_TX As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgActiv_YN As String
    Private m_OrgInvoice_ID As Decimal?
    Private m_OrgInvoice_Dtl_ID As Decimal?

    ''' <summary>
    ''' Owning collection. CancelEdit uses it to drop an unsaved new object. Friend access lets code
    ''' elsewhere in this assembly set it without going through the ParentList property.
    ''' </summary>
    Friend m_ParentList As AppointmentCollection


    ''' <summary>
    ''' Assigns through the Activ_YN setter, not the field, so a default that changes the value also
    ''' raises a change notification for it.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Activ_YN = "Y"
    End Sub


    ''' <summary>
    ''' Parameterless construction goes through the inherited LoadNew, so base-class initialisation
    ''' for a new object runs here.
    ''' </summary>
    Public Sub New()

        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every column straight to its backing field, so no notifications fire and LoadNew is
    ''' not called from here. The Original* values stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(nAppointment_ID As Decimal?, nType_ID As Decimal?, nStart_DT As Date?, nEnd_DT As Date?, nAll_Day_ID As Decimal?, nSubject_TX As String, _
                   nLocation_TX As String, nDescription_TX As String, nStatus_ID As Decimal?, nLabel_ID As Decimal?, nResource_ID As Decimal?, _
                   nResource_IDs_TX As String, nReminder_Info_TX As String, nRecurrence_Info_TX As String, nTime_Zone_Id_TX As String, nCustomField1_TX As String, _
                   nMod_DT As Date?, nMod_BY As String, nCreat_BY As String, nCreat_DT As Date?, nActiv_YN As String, nInvoice_ID As Decimal?, _
                   nInvoice_Dtl_ID As Decimal?)

        m_Appointment_ID = nAppointment_ID
        m_Type_ID = nType_ID
        m_Start_DT = nStart_DT
        m_End_DT = nEnd_DT
        m_All_Day_ID = nAll_Day_ID
        m_Subject_TX = nSubject_TX
        m_Location_TX = nLocation_TX
        m_Description_TX = nDescription_TX
        m_Status_ID = nStatus_ID
        m_Label_ID = nLabel_ID
        m_Resource_ID = nResource_ID
        m_Resource_IDs_TX = nResource_IDs_TX
        m_Reminder_Info_TX = nReminder_Info_TX
        m_Recurrence_Info_TX = nRecurrence_Info_TX
        m_Time_Zone_Id_TX = nTime_Zone_Id_TX
        m_CustomField1_TX = nCustomField1_TX
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Activ_YN = nActiv_YN
        m_Invoice_ID = nInvoice_ID
        m_Invoice_Dtl_ID = nInvoice_Dtl_ID

    End Sub

    ''' <summary>
    ''' Wraps the same field that CancelEdit checks. Setting it to Nothing stops a canceled new
    ''' object from removing itself from any list.
    ''' </summary>
    Public Property ParentList() As AppointmentCollection
        Get
            Return m_ParentList
        End Get
        Set(value As AppointmentCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline for the Original* properties. The snapshot is
    ''' taken before the base call, so the base sees this class's originals already updated.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgAppointment_ID = m_Appointment_ID
        m_OrgType_ID = m_Type_ID
        m_OrgStart_DT = m_Start_DT
        m_OrgEnd_DT = m_End_DT
        m_OrgAll_Day_ID = m_All_Day_ID
        m_OrgSubject_TX = m_Subject_TX
        m_OrgLocation_TX = m_Location_TX
        m_OrgDescription_TX = m_Description_TX
        m_OrgStatus_ID = m_Status_ID
        m_OrgLabel_ID = m_Label_ID
        m_OrgResource_ID = m_Resource_ID
        m_OrgResource_IDs_TX = m_Resource_IDs_TX
        m_OrgReminder_Info_TX = m_Reminder_Info_TX
        m_OrgRecurrence_Info_TX = m_Recurrence_Info_TX
        m_OrgTime_Zone_Id_TX = m_Time_Zone_Id_TX
        m_OrgCustomField1_TX = m_CustomField1_TX
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgInvoice_Dtl_ID = m_Invoice_Dtl_ID

        ' The inherited AcceptChanges runs last; any state it resets belongs to the base class.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Snapshots only when no edit is already running. A repeated BeginEdit, for example from a
    ''' grid calling it on each cell, keeps the first snapshot, and a later CancelEdit returns to
    ''' the state before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_OldAppointment_ID = m_Appointment_ID
            m_OldType_ID = m_Type_ID
            m_OldStart_DT = m_Start_DT
            m_OldEnd_DT = m_End_DT
            m_OldAll_Day_ID = m_All_Day_ID
            m_OldSubject_TX = m_Subject_TX
            m_OldLocation_TX = m_Location_TX
            m_OldDescription_TX = m_Description_TX
            m_OldStatus_ID = m_Status_ID
            m_OldLabel_ID = m_Label_ID
            m_OldResource_ID = m_Resource_ID
            m_OldResource_IDs_TX = m_Resource_IDs_TX
            m_OldReminder_Info_TX = m_Reminder_Info_TX
            m_OldRecurrence_Info_TX = m_Recurrence_Info_TX
            m_OldTime_Zone_Id_TX = m_Time_Zone_Id_TX
            m_OldCustomField1_TX = m_CustomField1_TX
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldInvoice_ID = m_Invoice_ID
            m_OldInvoice_Dtl_ID = m_Invoice_Dtl_ID
        End If
        ' Set after the snapshot on every call, so the flag stays on until CancelEdit clears it.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot, then detaches the object from its list if it is new.
    ''' Nothing is done for an edit that AcceptChanges already finished, because only m_Editing
    ''' guards the restore.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Without an open edit the Old fields may be stale or Nothing, so they are copied back
        ' only while m_Editing is set.
        If m_Editing = True Then
            m_Appointment_ID = m_OldAppointment_ID
            m_Type_ID = m_OldType_ID
            m_Start_DT = m_OldStart_DT
            m_End_DT = m_OldEnd_DT
            m_All_Day_ID = m_OldAll_Day_ID
            m_Subject_TX = m_OldSubject_TX
            m_Location_TX = m_OldLocation_TX
            m_Description_TX = m_OldDescription_TX
            m_Status_ID = m_OldStatus_ID
            m_Label_ID = m_OldLabel_ID
            m_Resource_ID = m_OldResource_ID
            m_Resource_IDs_TX = m_OldResource_IDs_TX
            m_Reminder_Info_TX = m_OldReminder_Info_TX
            m_Recurrence_Info_TX = m_OldRecurrence_Info_TX
            m_Time_Zone_Id_TX = m_OldTime_Zone_Id_TX
            m_CustomField1_TX = m_OldCustomField1_TX
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Activ_YN = m_OldActiv_YN
            m_Invoice_ID = m_OldInvoice_ID
            m_Invoice_Dtl_ID = m_OldInvoice_Dtl_ID
        End If
        ' The removal is checked apart from m_Editing, so a new object that belongs to a list is
        ' removed on every CancelEdit, even when no edit was started.
        If m_NewObject And (m_ParentList IsNot Nothing) Then m_ParentList.Remove(Me)
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False

    End Sub

    ''' <summary>
    ''' A plain property: it raises no change notification and is not part of the edit snapshot or
    ''' the accepted state.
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
    ''' Primary key. PkId returns it, and GetClone copies it unchanged, so a clone keeps the same
    ''' key as its source.
    ''' </summary>
    Public Property Appointment_ID() As Decimal?
        Get
            ' Returns Nothing or a Nullable that wraps the same value, so the result equals the
            ' field itself.
            If Not m_Appointment_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Appointment_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            ' The three checks cover every case: a value first assigned, a value cleared, and a
            ' value replaced by a different one. If both sides are Nothing, or both hold equal
            ' values, nothing is stored and no event fires. Plain And evaluates both sides, which
            ' is harmless here because HasValue has no side effects.
            If value.HasValue And Not m_Appointment_ID.HasValue Then
                m_Appointment_ID = value
                NotifyPropertyChanged("Appointment_ID")
                Return
            End If
            ' Clearing to Nothing stores the change and notifies, so a key can be removed through
            ' this setter.
            If m_Appointment_ID.HasValue And Not value.HasValue Then
                m_Appointment_ID = value
                NotifyPropertyChanged("Appointment_ID")
                Return
            End If
            ' Nullable Equals compares the wrapped Decimals. The AndAlso chain only reaches this
            ' comparison when both sides hold values.
            If value.HasValue AndAlso m_Appointment_ID.HasValue AndAlso Not value.Equals(m_Appointment_ID) Then
                m_Appointment_ID = value
                NotifyPropertyChanged("Appointment_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Equality follows Decimal rules, which ignore scale. If Type_ID holds 5.0 and 5.00 is
    ''' assigned, the values compare equal, so 5.0 stays stored and no notification fires.
    ''' </summary>
    Public Property Type_ID() As Decimal?
        Get
            If Not m_Type_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Type_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Type_ID.HasValue Then
                m_Type_ID = value
                NotifyPropertyChanged("Type_ID")
                Return
            End If
            If m_Type_ID.HasValue And Not value.HasValue Then
                m_Type_ID = value
                NotifyPropertyChanged("Type_ID")
                Return
            End If
            If value.HasValue AndAlso m_Type_ID.HasValue AndAlso Not value.Equals(m_Type_ID) Then
                m_Type_ID = value
                NotifyPropertyChanged("Type_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime equality compares ticks only. Assigning the same moment with a different Kind, for
    ''' example Local instead of Unspecified, counts as unchanged, and the old Kind is kept.
    ''' </summary>
    Public Property Start_DT() As Date?
        Get
            If Not m_Start_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Start_DT.Value)
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Start_DT.HasValue Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
                Return
            End If
            If m_Start_DT.HasValue And Not value.HasValue Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
                Return
            End If
            If value.HasValue AndAlso m_Start_DT.HasValue AndAlso Not value.Equals(m_Start_DT) Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored on its own. The setter does not compare it with Start_DT, so an end before the start
    ''' is accepted as written.
    ''' </summary>
    Public Property End_DT() As Date?
        Get
            If Not m_End_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_End_DT.Value)
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_End_DT.HasValue Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
                Return
            End If
            If m_End_DT.HasValue And Not value.HasValue Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
                Return
            End If
            If value.HasValue AndAlso m_End_DT.HasValue AndAlso Not value.Equals(m_End_DT) Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable change rules as Appointment_ID. Any Decimal value, including zero,
    ''' counts as a value, so assigning 0 over Nothing notifies.
    ''' </summary>
    Public Property All_Day_ID() As Decimal?
        Get
            If Not m_All_Day_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_All_Day_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_All_Day_ID.HasValue Then
                m_All_Day_ID = value
                NotifyPropertyChanged("All_Day_ID")
                Return
            End If
            If m_All_Day_ID.HasValue And Not value.HasValue Then
                m_All_Day_ID = value
                NotifyPropertyChanged("All_Day_ID")
                Return
            End If
            If value.HasValue AndAlso m_All_Day_ID.HasValue AndAlso Not value.Equals(m_All_Day_ID) Then
                m_All_Day_ID = value
                NotifyPropertyChanged("All_Day_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setters use IsNullOrEmpty, so Nothing and "" count as the same value. Assigning ""
    ''' over Nothing, or Nothing over "", leaves the field as it was and raises no event. The stored
    ''' value can therefore stay Nothing even when the dto held "".
    ''' </summary>
    Public Property Subject_TX() As String
        Get
            Return m_Subject_TX
        End Get
        Set(value As String)
            ' A non-empty value over a null or empty field is stored and reported.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Subject_TX) Then
                m_Subject_TX = value
                NotifyPropertyChanged("Subject_TX")
                Return
            End If
            ' Clearing a non-empty value stores exactly what was passed, either Nothing or "".
            If Not String.IsNullOrEmpty(m_Subject_TX) And String.IsNullOrEmpty(value) Then
                m_Subject_TX = value
                NotifyPropertyChanged("Subject_TX")
                Return
            End If
            ' String.Equals is ordinal and case-sensitive. Changing "Lunch" to "lunch" is a
            ' change, so it is stored and notified.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Subject_TX)) AndAlso Not value.Equals(m_Subject_TX) Then
                m_Subject_TX = value
                NotifyPropertyChanged("Subject_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same null-or-empty and case-sensitive rules as Subject_TX.
    ''' </summary>
    Public Property Location_TX() As String
        Get
            Return m_Location_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_TX) Then
                m_Location_TX = value
                NotifyPropertyChanged("Location_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Location_TX) And String.IsNullOrEmpty(value) Then
                m_Location_TX = value
                NotifyPropertyChanged("Location_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Location_TX)) AndAlso Not value.Equals(m_Location_TX) Then
                m_Location_TX = value
                NotifyPropertyChanged("Location_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same rules as Subject_TX. Whitespace-only text counts as non-empty, so "  " over
    ''' Nothing is stored and notified.
    ''' </summary>
    Public Property Description_TX() As String
        Get
            Return m_Description_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Description_TX) Then
                m_Description_TX = value
                NotifyPropertyChanged("Description_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Description_TX) And String.IsNullOrEmpty(value) Then
                m_Description_TX = value
                NotifyPropertyChanged("Description_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Description_TX)) AndAlso Not value.Equals(m_Description_TX) Then
                m_Description_TX = value
                NotifyPropertyChanged("Description_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same nullable rules and Decimal scale-insensitive equality as Type_ID.
    ''' </summary>
    Public Property Status_ID() As Decimal?
        Get
            If Not m_Status_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Status_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Status_ID.HasValue Then
                m_Status_ID = value
                NotifyPropertyChanged("Status_ID")
                Return
            End If
            If m_Status_ID.HasValue And Not value.HasValue Then
                m_Status_ID = value
                NotifyPropertyChanged("Status_ID")
                Return
            End If
            If value.HasValue AndAlso m_Status_ID.HasValue AndAlso Not value.Equals(m_Status_ID) Then
                m_Status_ID = value
                NotifyPropertyChanged("Status_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same nullable change rules as Type_ID.
    ''' </summary>
    Public Property Label_ID() As Decimal?
        Get
            If Not m_Label_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Label_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Label_ID.HasValue Then
                m_Label_ID = value
                NotifyPropertyChanged("Label_ID")
                Return
            End If
            If m_Label_ID.HasValue And Not value.HasValue Then
                m_Label_ID = value
                NotifyPropertyChanged("Label_ID")
                Return
            End If
            If value.HasValue AndAlso m_Label_ID.HasValue AndAlso Not value.Equals(m_Label_ID) Then
                m_Label_ID = value
                NotifyPropertyChanged("Label_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A single Decimal key, kept apart from Resource_IDs_TX. Neither setter updates the other.
    ''' </summary>
    Public Property Resource_ID() As Decimal?
        Get
            If Not m_Resource_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Resource_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Resource_ID.HasValue Then
                m_Resource_ID = value
                NotifyPropertyChanged("Resource_ID")
                Return
            End If
            If m_Resource_ID.HasValue And Not value.HasValue Then
                m_Resource_ID = value
                NotifyPropertyChanged("Resource_ID")
                Return
            End If
            If value.HasValue AndAlso m_Resource_ID.HasValue AndAlso Not value.Equals(m_Resource_ID) Then
                m_Resource_ID = value
                NotifyPropertyChanged("Resource_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as opaque text. Its content is not parsed or checked against Resource_ID.
    ''' </summary>
    Public Property Resource_IDs_TX() As String
        Get
            Return m_Resource_IDs_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Resource_IDs_TX) Then
                m_Resource_IDs_TX = value
                NotifyPropertyChanged("Resource_IDs_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Resource_IDs_TX) And String.IsNullOrEmpty(value) Then
                m_Resource_IDs_TX = value
                NotifyPropertyChanged("Resource_IDs_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Resource_IDs_TX)) AndAlso Not value.Equals(m_Resource_IDs_TX) Then
                m_Resource_IDs_TX = value
                NotifyPropertyChanged("Resource_IDs_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Opaque text with the same null-or-empty rules as Subject_TX.
    ''' </summary>
    Public Property Reminder_Info_TX() As String
        Get
            Return m_Reminder_Info_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Reminder_Info_TX) Then
                m_Reminder_Info_TX = value
                NotifyPropertyChanged("Reminder_Info_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Reminder_Info_TX) And String.IsNullOrEmpty(value) Then
                m_Reminder_Info_TX = value
                NotifyPropertyChanged("Reminder_Info_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Reminder_Info_TX)) AndAlso Not value.Equals(m_Reminder_Info_TX) Then
                m_Reminder_Info_TX = value
                NotifyPropertyChanged("Reminder_Info_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Opaque text. Only its presence and exact string equality affect change detection.
    ''' </summary>
    Public Property Recurrence_Info_TX() As String
        Get
            Return m_Recurrence_Info_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Recurrence_Info_TX) Then
                m_Recurrence_Info_TX = value
                NotifyPropertyChanged("Recurrence_Info_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Recurrence_Info_TX) And String.IsNullOrEmpty(value) Then
                m_Recurrence_Info_TX = value
                NotifyPropertyChanged("Recurrence_Info_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Recurrence_Info_TX)) AndAlso Not value.Equals(m_Recurrence_Info_TX) Then
                m_Recurrence_Info_TX = value
                NotifyPropertyChanged("Recurrence_Info_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text. It is not validated and is not applied to Start_DT or End_DT.
    ''' </summary>
    Public Property Time_Zone_Id_TX() As String
        Get
            Return m_Time_Zone_Id_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Time_Zone_Id_TX) Then
                m_Time_Zone_Id_TX = value
                NotifyPropertyChanged("Time_Zone_Id_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Time_Zone_Id_TX) And String.IsNullOrEmpty(value) Then
                m_Time_Zone_Id_TX = value
                NotifyPropertyChanged("Time_Zone_Id_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Time_Zone_Id_TX)) AndAlso Not value.Equals(m_Time_Zone_Id_TX) Then
                m_Time_Zone_Id_TX = value
                NotifyPropertyChanged("Time_Zone_Id_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string change rules as Subject_TX.
    ''' </summary>
    Public Property CustomField1_TX() As String
        Get
            Return m_CustomField1_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CustomField1_TX) Then
                m_CustomField1_TX = value
                NotifyPropertyChanged("CustomField1_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_CustomField1_TX) And String.IsNullOrEmpty(value) Then
                m_CustomField1_TX = value
                NotifyPropertyChanged("CustomField1_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_CustomField1_TX)) AndAlso Not value.Equals(m_CustomField1_TX) Then
                m_CustomField1_TX = value
                NotifyPropertyChanged("CustomField1_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set only when a caller or a dto supplies it. Nothing in this class stamps it on change.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Mod_DT.Value)
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Return
            End If
            If m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Return
            End If
            If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rules as Subject_TX. It is not filled in automatically.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Mod_BY)) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rules as Subject_TX. GetClone copies it, so a clone keeps the source's
    ''' creator.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Creat_BY)) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same nullable Date rules as Start_DT.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(m_Creat_DT.Value)
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Return
            End If
            If m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Return
            End If
            If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to "Y" through this setter. Any later assignment follows the string
    ''' rules, so assigning "" over "Y" stores "" and notifies.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Return
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty((m_Activ_YN)) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same nullable change rules as Type_ID. Appointment_ID and Invoice_Dtl_ID are not
    ''' checked against it.
    ''' </summary>
    Public Property Invoice_ID() As Decimal?
        Get
            If Not m_Invoice_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Invoice_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Invoice_ID.HasValue Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
                Return
            End If
            If m_Invoice_ID.HasValue And Not value.HasValue Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
                Return
            End If
            If value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso Not value.Equals(m_Invoice_ID) Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set independently of Invoice_ID. Both follow the same nullable change rules.
    ''' </summary>
    Public Property Invoice_Dtl_ID() As Decimal?
        Get
            If Not m_Invoice_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return New Decimal?(m_Invoice_Dtl_ID.Value)
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Invoice_Dtl_ID.HasValue Then
                m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
                Return
            End If
            If m_Invoice_Dtl_ID.HasValue And Not value.HasValue Then
                m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
                Return
            End If
            If value.HasValue AndAlso m_Invoice_Dtl_ID.HasValue AndAlso Not value.Equals(m_Invoice_Dtl_ID) Then
                m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the value recorded by the last AcceptChanges, or Nothing before the first one.
    ''' BeginEdit and CancelEdit never change it.
    ''' </summary>
    Public ReadOnly Property OriginalAppointment_ID() As Decimal?
        Get
            Return m_OrgAppointment_ID
        End Get
    End Property

    Public ReadOnly Property OriginalType_ID() As Decimal?
        Get
            Return m_OrgType_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStart_DT() As Date?
        Get
            Return m_OrgStart_DT
        End Get
    End Property

    Public ReadOnly Property OriginalEnd_DT() As Date?
        Get
            Return m_OrgEnd_DT
        End Get
    End Property

    Public ReadOnly Property OriginalAll_Day_ID() As Decimal?
        Get
            Return m_OrgAll_Day_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSubject_TX() As String
        Get
            Return m_OrgSubject_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_TX() As String
        Get
            Return m_OrgLocation_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDescription_TX() As String
        Get
            Return m_OrgDescription_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStatus_ID() As Decimal?
        Get
            Return m_OrgStatus_ID
        End Get
    End Property

    Public ReadOnly Property OriginalLabel_ID() As Decimal?
        Get
            Return m_OrgLabel_ID
        End Get
    End Property

    Public ReadOnly Property OriginalResource_ID() As Decimal?
        Get
            Return m_OrgResource_ID
        End Get
    End Property

    Public ReadOnly Property OriginalResource_IDs_TX() As String
        Get
            Return m_OrgResource_IDs_TX
        End Get
    End Property

    Public ReadOnly Property OriginalReminder_Info_TX() As String
        Get
            Return m_OrgReminder_Info_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRecurrence_Info_TX() As String
        Get
            Return m_OrgRecurrence_Info_TX
        End Get
    End Property

    Public ReadOnly Property OriginalTime_Zone_Id_TX() As String
        Get
            Return m_OrgTime_Zone_Id_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCustomField1_TX() As String
        Get
            Return m_OrgCustomField1_TX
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

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_ID() As Decimal?
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_Dtl_ID() As Decimal?
        Get
            Return m_OrgInvoice_Dtl_ID
        End Get
    End Property


    ''' <summary>
    ''' Boxing an empty Nullable gives Nothing, so an appointment without an ID reports a Nothing
    ''' key to the base class.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Appointment_ID
        End Get
    End Property


    ''' <summary>
    ''' Loads the dto and accepts the result as the original state.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoAppointment)

        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Pass Accept as False to keep the previous Original* values, so the loaded data shows up as
    ''' pending changes against them.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoAppointment, Accept As Boolean)

        ' Every column assignment sits between StartDataLoad and EndDataLoad, so any load-time
        ' handling in the base class covers all of them.
        StartDataLoad()

        ' Reads dto.DtoGUID right away, so passing Nothing for dto throws here before any column
        ' is changed.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        
        ' IsDeleted is copied before the columns, so it is already set when the column setters
        ' run.
        IsDeleted = dto.IsDeleted
        
        ' Uses the property setters rather than fields, so the change rules apply. For example, an
        ' existing Subject_TX of Nothing is not replaced by a dto value of "".
        Appointment_ID = dto.Appointment_ID
        
        Type_ID = dto.Type_ID
        
        Start_DT = dto.Start_DT
        
        End_DT = dto.End_DT
        
        All_Day_ID = dto.All_Day_ID
        
        Subject_TX = dto.Subject_TX
        
        Location_TX = dto.Location_TX
        
        Description_TX = dto.Description_TX
        
        Status_ID = dto.Status_ID
        
        Label_ID = dto.Label_ID
        
        Resource_ID = dto.Resource_ID
        
        Resource_IDs_TX = dto.Resource_IDs_TX
        
        Reminder_Info_TX = dto.Reminder_Info_TX
        
        Recurrence_Info_TX = dto.Recurrence_Info_TX
        
        Time_Zone_Id_TX = dto.Time_Zone_Id_TX
        
        CustomField1_TX = dto.CustomField1_TX
        
        Mod_DT = dto.Mod_DT
        
        Mod_BY = dto.Mod_BY
        
        Creat_BY = dto.Creat_BY
        
        Creat_DT = dto.Creat_DT
        
        Activ_YN = dto.Activ_YN
        
        Invoice_ID = dto.Invoice_ID
        
        Invoice_Dtl_ID = dto.Invoice_Dtl_ID
        

        ' Closes the load before AcceptChanges, so the snapshot is taken of fully loaded values.
        EndDataLoad()

        ' With Accept set, the loaded values become the baseline returned by the Original*
        ' properties.
        If Accept Then AcceptChanges()

        ' Runs last, after the snapshot, on every load whether or not Accept is set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto each call and stores it in m_Dto before returning it, replacing any dto
    ''' kept from an earlier load or call.
    ''' </summary>
    Public Function GetDto() As DtoAppointment

        m_Dto = New dtoAppointment()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' IsInserted takes precedence, so an inserted object is flagged as inserted and never also
        ' as changed. If neither applies, both flags keep the dto's own defaults.
        If (Me.IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (HasChanges) Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the property getters, so the dto receives the same Nullable
        ' values the properties expose.
        m_Dto.Appointment_ID = Appointment_ID

        m_Dto.Type_ID = Type_ID

        m_Dto.Start_DT = Start_DT

        m_Dto.End_DT = End_DT

        m_Dto.All_Day_ID = All_Day_ID

        m_Dto.Subject_TX = Subject_TX

        m_Dto.Location_TX = Location_TX

        m_Dto.Description_TX = Description_TX

        m_Dto.Status_ID = Status_ID

        m_Dto.Label_ID = Label_ID

        m_Dto.Resource_ID = Resource_ID

        m_Dto.Resource_IDs_TX = Resource_IDs_TX

        m_Dto.Reminder_Info_TX = Reminder_Info_TX

        m_Dto.Recurrence_Info_TX = Recurrence_Info_TX

        m_Dto.Time_Zone_Id_TX = Time_Zone_Id_TX

        m_Dto.CustomField1_TX = CustomField1_TX

        m_Dto.Mod_DT = Mod_DT

        m_Dto.Mod_BY = Mod_BY

        m_Dto.Creat_BY = Creat_BY

        m_Dto.Creat_DT = Creat_DT

        m_Dto.Activ_YN = Activ_YN

        m_Dto.Invoice_ID = Invoice_ID

        m_Dto.Invoice_Dtl_ID = Invoice_Dtl_ID


        ' Runs only after m_Dto has been replaced and every column filled.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the current column values into a new object that has its own DtoGUID. The clone gets
    ''' no IsDeleted, ParentList, edit snapshot or Original* values from the source.
    ''' </summary>
    Public Function GetClone() As Appointment

        ' The initializer runs after New, and therefore after LoadNew, so every column goes
        ' through a setter on the fresh object. A source Activ_YN of Nothing overwrites a default
        ' of "Y" and raises a notification on the clone.
        Return New Appointment() With {
            .DtoGUID = Guid.NewGuid(),
            .Appointment_ID = Appointment_ID,
            .Type_ID = Type_ID,
            .Start_DT = Start_DT,
            .End_DT = End_DT,
            .All_Day_ID = All_Day_ID,
            .Subject_TX = Subject_TX,
            .Location_TX = Location_TX,
            .Description_TX = Description_TX,
            .Status_ID = Status_ID,
            .Label_ID = Label_ID,
            .Resource_ID = Resource_ID,
            .Resource_IDs_TX = Resource_IDs_TX,
            .Reminder_Info_TX = Reminder_Info_TX,
            .Recurrence_Info_TX = Recurrence_Info_TX,
            .Time_Zone_Id_TX = Time_Zone_Id_TX,
            .CustomField1_TX = CustomField1_TX,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Creat_BY = Creat_BY,
            .Creat_DT = Creat_DT,
            .Activ_YN = Activ_YN,
            .Invoice_ID = Invoice_ID,
            .Invoice_Dtl_ID = Invoice_Dtl_ID
            }

    End Function

End Class
