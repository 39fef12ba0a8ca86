' Carries one accounting-account row as a serializable set of nullable values, four flags and a
' GUID, with no behaviour of its own. Each property getter and setter goes straight to its backing
' field. No value is checked, converted or defaulted here, and changing a value does not touch
' HasChanges, IsInserted or IsDeleted. Any code that edits an instance and later relies on those
' flags has to set them itself, in whatever order its own save path expects.
Option Strict Off

''' <summary>
''' Because the class is marked serializable, field-based serializers copy every private field, so
''' the state flags and GUID travel with the data.
''' </summary>
<Serializable()> _
Public Class dtoAccounting_Account

#Region " Private Members "

	''' <summary>
	''' Nullable, so an absent ID stays distinct from zero.
	''' </summary>
	Private m_Accounting_Account_ID As Decimal?
	Private m_Accounting_Account_TX As String
	Private m_Name_TX As String
	Private m_Creat_DT As Date?
	Private m_Creat_BY As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Ref_Accounting_Account_CD As String
	''' <summary>
	''' Nothing here copies Mod_DT into this field or compares the two; they hold different values
	''' only if a caller assigns them differently.
	''' </summary>
	Private m_OriginalMod_DT As Date?

#End Region

#Region " State Properties "

	''' <summary>
	''' Defaults to Guid.Empty; no code here ever generates a value.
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

	Public Property Accounting_Account_ID() As Decimal?
		Get
			Return m_Accounting_Account_ID
		End Get
		Set(ByVal Value As Decimal?)
			m_Accounting_Account_ID = Value
		End Set
	End Property

	Public Property Accounting_Account_TX() As String
		Get
			Return m_Accounting_Account_TX
		End Get
		Set(ByVal Value As String)
			m_Accounting_Account_TX = Value
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			m_Name_TX = Value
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

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			m_Creat_BY = Value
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

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			m_Activ_YN = Value
		End Set
	End Property

	Public Property Ref_Accounting_Account_CD() As String
		Get
			Return m_Ref_Accounting_Account_CD
		End Get
		Set(ByVal Value As String)
			m_Ref_Accounting_Account_CD = Value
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
