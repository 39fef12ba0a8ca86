' Carries the values of one dtoV_Reg record: identifiers, audit stamps, text flags and a set of
' nullable decimal amounts. Each value is kept in a private field behind a read/write property
' that stores and returns it unchanged. Nothing here loads, saves, validates or totals the values,
' so callers fill the properties and read them back in any order. The four extra members DtoGUID,
' IsInserted, HasChanges and IsDeleted travel with the values, but no code in the class ties them
' to the values.
Option Strict Off
Option Explicit On

''' <summary>
''' Marked Serializable with no custom serialization code, so a field-based formatter writes and
''' restores every private field below, the four state members included; renaming or retyping a
''' field changes that stored shape.
''' </summary>
<Serializable()> Public Class dtoV_Reg
	''' <summary>
	''' Nullable, so Nothing means no value was assigned and stays distinct from 0; like every
	''' decimal? and DateTime? field here, it starts as Nothing.
	''' </summary>
	Private m_Reg_No_NR As decimal?
	Private m_Store_ID As decimal?
	Private m_IP_TX As String
	Private m_Creat_BY As String
	''' <summary>
	''' An unset date compares as Nothing in VB: Creat_DT &lt; someDate yields Nothing, which If
	''' treats as False, so a Nothing date fails both earlier-than and later-than tests.
	''' </summary>
	Private m_Creat_DT As DateTime?
	Private m_Mod_BY As String
	Private m_Mod_DT As DateTime?
	''' <summary>
	''' Held as a String rather than a Boolean, so any text or Nothing is accepted; no value is
	''' checked or normalised here, and the same holds for the other _YN fields.
	''' </summary>
	Private m_Activ_YN As String
	Private m_Bill_Breakdown_ID As decimal?
	''' <summary>
	''' The class has no total of these amounts. A caller adding them with VB's lifted + gets
	''' Nothing if any term is Nothing: for example, One_NR = 3 and Two_NR = Nothing give Nothing,
	''' not 3. Calling GetValueOrDefault(0) on each turns the Nothing into 0 and the sum into 3.
	''' </summary>
	Private m_One_NR As decimal?
	Private m_Two_NR As decimal?
	Private m_Five_Nr As decimal?
	Private m_Ten_Nr As decimal?
	Private m_Twenty_NR As decimal?
	Private m_Fifty_NR As decimal?
	Private m_Hundred_NR As decimal?
	Private m_Loose_Coins_NR As decimal?
	Private m_Rolled_Coins_NR As decimal?
	Private m_Other_NR As decimal?
	Private m_Name_TX As String
	Private m_Use_Default_Starting_Cash_YN As String
	Private m_Sales_Invoice_Reg_YN As String
	''' <summary>
	''' Kept apart from m_Mod_DT; nothing here copies one into the other, so the two match only if
	''' the code filling the object sets both.
	''' </summary>
	Private m_OriginalMod_DT As DateTime?
	''' <summary>
	''' Never generated or checked here; it holds whatever value the caller assigns.
	''' </summary>
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	''' <summary>
	''' No setter in the class raises this flag, nor IsInserted or IsDeleted; changing Name_TX or
	''' any other property leaves all three as they were, so they reflect only what callers set.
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
	Public Property Reg_No_NR() As decimal?
		Get
			Return m_Reg_No_NR
		End Get
		Set(ByVal value As decimal?)
			m_Reg_No_NR = value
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
	Public Property IP_TX() As String
		Get
			Return m_IP_TX
		End Get
		Set(ByVal value As String)
			m_IP_TX = value
		End Set
	End Property
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Public Property Creat_DT() As DateTime?
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As DateTime?)
			m_Creat_DT = value
		End Set
	End Property
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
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
			m_Activ_YN = value
		End Set
	End Property
	Public Property Bill_Breakdown_ID() As decimal?
		Get
			Return m_Bill_Breakdown_ID
		End Get
		Set(ByVal value As decimal?)
			m_Bill_Breakdown_ID = value
		End Set
	End Property
	Public Property One_NR() As decimal?
		Get
			Return m_One_NR
		End Get
		Set(ByVal value As decimal?)
			m_One_NR = value
		End Set
	End Property
	Public Property Two_NR() As decimal?
		Get
			Return m_Two_NR
		End Get
		Set(ByVal value As decimal?)
			m_Two_NR = value
		End Set
	End Property
	Public Property Five_Nr() As decimal?
		Get
			Return m_Five_Nr
		End Get
		Set(ByVal value As decimal?)
			m_Five_Nr = value
		End Set
	End Property
	Public Property Ten_Nr() As decimal?
		Get
			Return m_Ten_Nr
		End Get
		Set(ByVal value As decimal?)
			m_Ten_Nr = value
		End Set
	End Property
	Public Property Twenty_NR() As decimal?
		Get
			Return m_Twenty_NR
		End Get
		Set(ByVal value As decimal?)
			m_Twenty_NR = value
		End Set
	End Property
	Public Property Fifty_NR() As decimal?
		Get
			Return m_Fifty_NR
		End Get
		Set(ByVal value As decimal?)
			m_Fifty_NR = value
		End Set
	End Property
	Public Property Hundred_NR() As decimal?
		Get
			Return m_Hundred_NR
		End Get
		Set(ByVal value As decimal?)
			m_Hundred_NR = value
		End Set
	End Property
	Public Property Loose_Coins_NR() As decimal?
		Get
			Return m_Loose_Coins_NR
		End Get
		Set(ByVal value As decimal?)
			m_Loose_Coins_NR = value
		End Set
	End Property
	Public Property Rolled_Coins_NR() As decimal?
		Get
			Return m_Rolled_Coins_NR
		End Get
		Set(ByVal value As decimal?)
			m_Rolled_Coins_NR = value
		End Set
	End Property
	Public Property Other_NR() As decimal?
		Get
			Return m_Other_NR
		End Get
		Set(ByVal value As decimal?)
			m_Other_NR = value
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = value
		End Set
	End Property
	Public Property Use_Default_Starting_Cash_YN() As String
		Get
			Return m_Use_Default_Starting_Cash_YN
		End Get
		Set(ByVal value As String)
			m_Use_Default_Starting_Cash_YN = value
		End Set
	End Property
	Public Property Sales_Invoice_Reg_YN() As String
		Get
			Return m_Sales_Invoice_Reg_YN
		End Get
		Set(ByVal value As String)
			m_Sales_Invoice_Reg_YN = value
		End Set
	End Property
	''' <summary>
	''' Returns only the stored value; it is not derived from Mod_DT on read.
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
