''' <summary>
''' Holds one small record of values in six data fields plus the four tracking members, each reached
''' through a property that simply stores and returns it. The class does no calculation or
''' validation, and being Serializable, it carries all its private fields when serialized.
''' </summary>
<Serializable()> _
Public Class dtoV_PayoutsReport
	Private m_Store_ID As Nullable(Of Decimal)
	Private m_Reg_Num_NR As Nullable(Of Decimal)
	Private m_POS_Sale_NR As Nullable(Of Decimal)
	''' <summary>
	''' Amnt_Nr is not tied to POS_Sale_NR in any way here. A record may hold an amount with no sale
	''' number, or the reverse.
	''' </summary>
	Private m_Amnt_Nr As Nullable(Of Decimal)
	Private m_Name_TX As String
	''' <summary>
	''' Sale_DT may be Nothing. Any sort on it must place Nothing values explicitly, because
	''' comparisons with Nothing yield Nothing.
	''' </summary>
	Private m_Sale_DT As Nullable(Of DateTime)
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

	Public Property Store_ID() As Nullable(Of Decimal)
		Get
			Return m_Store_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Store_ID = value
		End Set
	End Property
	Public Property Reg_Num_NR() As Nullable(Of Decimal)
		Get
			Return m_Reg_Num_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Reg_Num_NR = value
		End Set
	End Property
	Public Property POS_Sale_NR() As Nullable(Of Decimal)
		Get
			Return m_POS_Sale_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_POS_Sale_NR = value
		End Set
	End Property
	Public Property Amnt_Nr() As Nullable(Of Decimal)
		Get
			Return m_Amnt_Nr
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Amnt_Nr = value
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
	Public Property Sale_DT() As Nullable(Of DateTime)
		Get
			Return m_Sale_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Sale_DT = value
		End Set
	End Property

End Class
