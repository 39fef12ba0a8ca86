' Carries one appointment row as a serializable set of nullable values, four state flags and a
' GUID, with no logic beyond plain field access. Reminders, recurrence, time zone and the resource
' list are kept as opaque strings, so this class neither parses them nor checks them against the
' numeric fields beside them. Links to an invoice and an invoice line are plain nullable decimals
' with no object references. No setter marks the instance changed, so callers that modify an
' appointment must set HasChanges themselves.
Option Strict Off

''' <summary>
''' Field-based serializers copy every private field, including the flags, so a serialized copy
''' keeps the same GUID and state as the source.
''' </summary>
<Serializable()> _
Public Class dtoAppointment

#Region " Private Members "

	Private m_Appointment_ID As Decimal?
	Private m_Type_ID As Decimal?
	''' <summary>
	''' Start and end are independent nullable dates; nothing here requires the end to fall after
	''' the start or both to be set.
	''' </summary>
	Private m_Start_DT As Date?
	Private m_End_DT As Date?
	''' <summary>
	''' Held as a nullable decimal rather than a Boolean, so any number or no value at all can be
	''' stored.
	''' </summary>
	Private m_All_Day_ID As Decimal?
	Private m_Subject_TX As String
	Private m_Location_TX As String
	Private m_Description_TX As String
	Private m_Status_ID As Decimal?
	Private m_Label_ID As Decimal?
	''' <summary>
	''' A single resource ID sits beside the text list below; neither setter updates the other, so
	''' the two can disagree.
	''' </summary>
	Private m_Resource_ID As Decimal?
	Private m_Resource_IDs_TX As String
	''' <summary>
	''' Reminder and recurrence data are stored as raw text and passed through unchanged.
	''' </summary>
	Private m_Reminder_Info_TX As String
	Private m_Recurrence_Info_TX As String
	Private m_Time_Zone_Id_TX As String
	Private m_CustomField1_TX As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Creat_BY As String
	Private m_Creat_DT As Date?
	Private m_Activ_YN As String
	''' <summary>
	''' Both invoice keys are set separately, so a line ID may be present without its invoice ID or
	''' the reverse.
	''' </summary>
	Private m_Invoice_ID As Decimal?
	Private m_Invoice_Dtl_ID As Decimal?
	Private m_OriginalMod_DT As Date?

#End Region

#Region " State Properties "

	''' <summary>
	''' Left as Guid.Empty until a caller assigns it.
	''' </summary>
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

#End Region

#Region " Public Properties "

#Region " State Properties "

	Public Property DtoGUID As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal Value As Boolean)
			m_IsInserted = Value
		End Set
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal Value As Boolean)
			m_HasChanges = Value
		End Set
	End Property

	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal Value As Boolean)
			m_IsDeleted = Value
		End Set
	End Property

#End Region

	Public Property Appointment_ID() As Decimal?
		Get
			Return m_Appointment_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Appointment_ID = Value
		End Set
	End Property

	Public Property Type_ID() As Decimal?
		Get
			Return m_Type_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Type_ID = Value
		End Set
	End Property

	Public Property Start_DT() As Date?
		Get
			Return m_Start_DT
		End Get
		Set(ByVal Value As Date?)
			m_Start_DT = Value
		End Set
	End Property

	Public Property End_DT() As Date?
		Get
			Return m_End_DT
		End Get
		Set(ByVal Value As Date?)
			m_End_DT = Value
		End Set
	End Property

	Public Property All_Day_ID() As Decimal?
		Get
			Return m_All_Day_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_All_Day_ID = Value
		End Set
	End Property

	Public Property Subject_TX() As String
		Get
			Return m_Subject_TX
		End Get
		Set(ByVal Value As String)
			m_Subject_TX = Value
		End Set
	End Property

	Public Property Location_TX() As String
		Get
			Return m_Location_TX
		End Get
		Set(ByVal Value As String)
			m_Location_TX = Value
		End Set
	End Property

	Public Property Description_TX() As String
		Get
			Return m_Description_TX
		End Get
		Set(ByVal Value As String)
			m_Description_TX = Value
		End Set
	End Property

	Public Property Status_ID() As Decimal?
		Get
			Return m_Status_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Status_ID = Value
		End Set
	End Property

	Public Property Label_ID() As Decimal?
		Get
			Return m_Label_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Label_ID = Value
		End Set
	End Property

	Public Property Resource_ID() As Decimal?
		Get
			Return m_Resource_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Resource_ID = Value
		End Set
	End Property

	Public Property Resource_IDs_TX() As String
		Get
			Return m_Resource_IDs_TX
		End Get
		Set(ByVal Value As String)
			m_Resource_IDs_TX = Value
		End Set
	End Property

	Public Property Reminder_Info_TX() As String
		Get
			Return m_Reminder_Info_TX
		End Get
		Set(ByVal Value As String)
			m_Reminder_Info_TX = Value
		End Set
	End Property

	Public Property Recurrence_Info_TX() As String
		Get
			Return m_Recurrence_Info_TX
		End Get
		Set(ByVal Value As String)
			m_Recurrence_Info_TX = Value
		End Set
	End Property

	Public Property Time_Zone_Id_TX() As String
		Get
			Return m_Time_Zone_Id_TX
		End Get
		Set(ByVal Value As String)
			m_Time_Zone_Id_TX = Value
		End Set
	End Property

	Public Property CustomField1_TX() As String
		Get
			Return m_CustomField1_TX
		End Get
		Set(ByVal Value As String)
			m_CustomField1_TX = Value
		End Set
	End Property

	Public Property Mod_DT() As Date?
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal Value As Date?)
			m_Mod_DT = Value
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			m_Mod_BY = Value
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			m_Creat_BY = Value
		End Set
	End Property

	Public Property Creat_DT() As Date?
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal Value As Date?)
			m_Creat_DT = Value
		End Set
	End Property

	''' <summary>
	''' Plain text with no check that it holds only a yes or no value.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			m_Activ_YN = Value
		End Set
	End Property

	Public Property Invoice_ID() As Decimal?
		Get
			Return m_Invoice_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Invoice_ID = Value
		End Set
	End Property

	Public Property Invoice_Dtl_ID() As Decimal?
		Get
			Return m_Invoice_Dtl_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Invoice_Dtl_ID = Value
		End Set
	End Property

	''' <summary>
	''' Like every other setter here, this one stores the value as given; it does not copy from or
	''' compare with Mod_DT.
	''' </summary>
	Public Property OriginalMod_DT() As Date?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal Value As Date?)
			m_OriginalMod_DT = Value
		End Set
	End Property

#End Region

End Class
