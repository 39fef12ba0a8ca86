''' <summary>
''' Holds a vendor's ID, name, modification time and active marker in a serializable record, along
''' with a Guid and three Boolean flags whose values come only from callers. Every property reads
''' and writes its private field directly, with no checks or side effects.
''' </summary>
<Serializable()> Public Class dtoV_Vendor_LOV
	Private m_Vendor_ID As Decimal?
	Private m_Vendor_Name_TX As String
	Private m_Mod_DT As DateTime?
	Private m_Activ_YN As String
	''' <summary>
	''' Held apart from m_Mod_DT. Nothing in this class copies one into the other, so each keeps
	''' whatever was last assigned to it.
	''' </summary>
	Private m_OriginalMod_DT As DateTime?
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	''' <summary>
	''' Setting any other property leaves this flag untouched; it becomes True only when HasChanges
	''' itself is assigned.
	''' </summary>
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property

	Public Property IsInserted() As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property

	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	Public Property Vendor_ID() As Decimal?
		Get
			Return m_Vendor_ID
		End Get
		Set(ByVal value As Decimal?)
			m_Vendor_ID = value
		End Set
	End Property

	Public Property Vendor_Name_TX() As String
		Get
			Return m_Vendor_Name_TX
		End Get
		Set(ByVal value As String)
			m_Vendor_Name_TX = Value
		End Set
	End Property

	Public Property Mod_DT() As DateTime?
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Mod_DT = value
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = Value
		End Set
	End Property

	Public Property OriginalMod_DT() As DateTime?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_OriginalMod_DT = value
		End Set
	End Property

End Class
