' Carries a reduced set of sale detail values: the detail and sale IDs, department, transaction
' date, extended price, store and two modification dates. Each is stored and returned unchanged by
' its property. Nothing here derives, totals or validates them, and no other setter touches the
' four state members.
Option Strict Off
Option Explicit On

<Serializable()> Public Class dtoV_SaleDtlLite
	Private m_Sale_Dtl_ID As decimal?
	Private m_Sale_ID As decimal?
	Private m_Dept_ID As decimal?
	Private m_Trans_DT As DateTime?
	''' <summary>
	''' Summing Ext_Price_NR across entries with VB's lifted + gives Nothing as soon as one value is
	''' Nothing: for example, 10 + Nothing + 5 is Nothing, while applying GetValueOrDefault(0) to
	''' each gives 15.
	''' </summary>
	Private m_Ext_Price_NR As decimal?
	Private m_Store_ID As decimal?
	Private m_Mod_DT As DateTime?
	''' <summary>
	''' Kept apart from m_Mod_DT; neither is copied into the other here.
	''' </summary>
	Private m_OriginalMod_DT As DateTime?
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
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
	Public Property Sale_Dtl_ID() As decimal?
		Get
			Return m_Sale_Dtl_ID
		End Get
		Set(ByVal value As decimal?)
			m_Sale_Dtl_ID = value
		End Set
	End Property
	Public Property Sale_ID() As decimal?
		Get
			Return m_Sale_ID
		End Get
		Set(ByVal value As decimal?)
			m_Sale_ID = value
		End Set
	End Property
	Public Property Dept_ID() As decimal?
		Get
			Return m_Dept_ID
		End Get
		Set(ByVal value As decimal?)
			m_Dept_ID = value
		End Set
	End Property
	Public Property Trans_DT() As DateTime?
		Get
			Return m_Trans_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Trans_DT = value
		End Set
	End Property
	Public Property Ext_Price_NR() As decimal?
		Get
			Return m_Ext_Price_NR
		End Get
		Set(ByVal value As decimal?)
			m_Ext_Price_NR = value
		End Set
	End Property
	Public Property Store_ID() As decimal?
		Get
			Return m_Store_ID
		End Get
		Set(ByVal value As decimal?)
			m_Store_ID = value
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
	''' <summary>
	''' Returns the stored date only, or Nothing until a caller assigns one.
	''' </summary>
	Public Property OriginalMod_DT() As DateTime?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As DateTime?)
			m_OriginalMod_DT = value
		End Set
	End Property
End Class
