''' <summary>
''' Carries one record of values as a serializable set of private fields, each exposed through a
''' property that just stores and returns it. Nothing is calculated here: Amount_NR, GiftCardSold
''' and HousePymt sit side by side, and any total across them must be formed by the caller. The
''' tracking members DtoGUID, IsInserted, HasChanges and IsDeleted are plain values that keep only
''' whatever meaning the code setting them gives them. Every numeric and date field is nullable, so
''' Nothing is a legal value for each.
''' </summary>
<Serializable()> _
Public Class dtoV_PaymentTotal
	Private m_pymt_name_tx As String
	Private m_Amount_NR As Nullable(Of Decimal)
	''' <summary>
	''' Pay_DT can be Nothing, and reading .Value on it then throws InvalidOperationException, so
	''' test HasValue first.
	''' </summary>
	Private m_Pay_DT As Nullable(Of DateTime)
	Private m_Ref_Sale_Pay_CD As String
	Private m_Store_ID As Nullable(Of Decimal)
	Private m_Reg_Num_NR As Nullable(Of Decimal)
	''' <summary>
	''' IDs here are nullable Decimals, so Store_ID = 3 compares lifted values. When Store_ID is
	''' Nothing, the comparison yields Nothing, which an If treats as False.
	''' </summary>
	Private m_Users_UserID As Nullable(Of Decimal)
	Private m_Sale_ID As Nullable(Of Decimal)
	''' <summary>
	''' Adding this to Amount_NR uses lifted nullable addition, so 20 plus Nothing yields Nothing. A
	''' caller that wants 20 must call GetValueOrDefault on the missing value.
	''' </summary>
	Private m_GiftCardSold As Nullable(Of Decimal)
	Private m_HousePymt As Nullable(Of Decimal)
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

	Public Property pymt_name_tx() As String
		Get
			Return m_pymt_name_tx
		End Get
		Set(ByVal value As String)
			m_pymt_name_tx = value
		End Set
	End Property
	Public Property Amount_NR() As Nullable(Of Decimal)
		Get
			Return m_Amount_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Amount_NR = value
		End Set
	End Property
	Public Property Pay_DT() As Nullable(Of DateTime)
		Get
			Return m_Pay_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Pay_DT = value
		End Set
	End Property
	Public Property Ref_Sale_Pay_CD() As String
		Get
			Return m_Ref_Sale_Pay_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Sale_Pay_CD = value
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
	Public Property Users_UserID() As Nullable(Of Decimal)
		Get
			Return m_Users_UserID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Users_UserID = value
		End Set
	End Property
	Public Property Sale_ID() As Nullable(Of Decimal)
		Get
			Return m_Sale_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Sale_ID = value
		End Set
	End Property
	Public Property GiftCardSold() As Nullable(Of Decimal)
		Get
			Return m_GiftCardSold
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_GiftCardSold = value
		End Set
	End Property
	Public Property HousePymt() As Nullable(Of Decimal)
		Get
			Return m_HousePymt
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_HousePymt = value
		End Set
	End Property

End Class
