' Carries one appointment-resource row as a serializable set of nullable values, four state flags
' and a GUID. The row holds a resource ID, name and color ID with audit fields. Each property
' passes straight to its backing field, so nothing is validated and no flag changes when data
' changes; callers own the state flags.
Option Strict Off

''' <summary>
''' Serializable, so field-based copies include the state flags and GUID along with the row data.
''' </summary>
<Serializable()> _
Public Class dtoAppointmentResource

#Region " Private Members "

	''' <summary>
	''' Kept separate from Resource_ID; setting one never changes the other.
	''' </summary>
	Private m_Appointment_Resources_ID As Decimal?
	Private m_Resource_ID As Decimal?
	Private m_Resource_Name_TX As String
	''' <summary>
	''' A bare numeric ID; this class holds no reference to any color object, so looking it up is
	''' left to the caller.
	''' </summary>
	Private m_Color_ID As Decimal?
	Private m_CustomField1_TX As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Creat_BY As String
	Private m_Creat_DT As Date?
	Private m_Activ_YN As String
	''' <summary>
	''' Stored independently of m_Mod_DT; nothing here keeps the two in step.
	''' </summary>
	Private m_OriginalMod_DT As Date?

#End Region

#Region " State Properties "

	''' <summary>
	''' Stays Guid.Empty until assigned; no constructor here creates one.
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

	''' <summary>
	''' Only changes when a caller writes it; none of the data setters below set it.
	''' </summary>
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

	Public Property Appointment_Resources_ID() As Decimal?
		Get
			Return m_Appointment_Resources_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Appointment_Resources_ID = Value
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

	Public Property Resource_Name_TX() As String
		Get
			Return m_Resource_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Resource_Name_TX = Value
		End Set
	End Property

	Public Property Color_ID() As Decimal?
		Get
			Return m_Color_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Color_ID = Value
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

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			m_Activ_YN = Value
		End Set
	End Property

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
