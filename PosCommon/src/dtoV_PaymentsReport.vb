''' <summary>
''' Holds one record of values in private fields behind properties that do nothing but store and
''' return them. None of the properties validates, trims, rounds or cross-checks its input, so the
''' object holds exactly what its caller assigned, Nothing included. Related values such as Store_ID
''' and Store_Name_TX, or Users_UserID and Name, are kept in separate fields that the class never
''' reconciles. Marked Serializable, the whole object, with its four tracking members, is copied
''' field by field when serialized.
''' </summary>
<Serializable()> _
Public Class dtoV_PaymentsReport
	Private m_Pymt_ID As Nullable(Of Decimal)
	Private m_POS_Sale_NR As Nullable(Of Decimal)
	Private m_Reg_Num_NR As Nullable(Of Decimal)
	''' <summary>
	''' Sale_DT and Pay_DT are separate fields with no ordering enforced, so a Pay_DT earlier than
	''' Sale_DT is stored as given.
	''' </summary>
	Private m_Sale_DT As Nullable(Of DateTime)
	Private m_Pymt_Name_TX As String
	Private m_Ref_Sale_Pay_CD As String
	Private m_Card_Name_TX As String
	''' <summary>
	''' Amnt_NR accepts any Decimal, negative ones included, as well as Nothing, because the setter
	''' does no range check.
	''' </summary>
	Private m_Amnt_NR As Nullable(Of Decimal)
	Private m_Store_ID As Nullable(Of Decimal)
	''' <summary>
	''' Store_Name_TX is stored independently of Store_ID. Changing one never updates the other, so
	''' a caller replacing the store must set both.
	''' </summary>
	Private m_Store_Name_TX As String
	Private m_Users_UserID As Nullable(Of Decimal)
	''' <summary>
	''' Name is a plain String with no link in this class to Users_UserID.
	''' </summary>
	Private m_Name As String
	Private m_Doc_Num_TX As String
	Private m_Pay_DT As Nullable(Of DateTime)
	''' <summary>
	''' APROVCODE_TX is kept exactly as assigned. No trimming or case change happens on set.
	''' </summary>
	Private m_APROVCODE_TX As String
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	''' <summary>
	''' IsDeleted only records a flag. All other values stay readable and unchanged after it is set
	''' to True.
	''' </summary>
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

	Public Property Pymt_ID() As Nullable(Of Decimal)
		Get
			Return m_Pymt_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Pymt_ID = value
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
	Public Property Reg_Num_NR() As Nullable(Of Decimal)
		Get
			Return m_Reg_Num_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Reg_Num_NR = value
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
	Public Property Pymt_Name_TX() As String
		Get
			Return m_Pymt_Name_TX
		End Get
		Set(ByVal value As String)
			m_Pymt_Name_TX = value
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
	Public Property Card_Name_TX() As String
		Get
			Return m_Card_Name_TX
		End Get
		Set(ByVal value As String)
			m_Card_Name_TX = value
		End Set
	End Property
	Public Property Amnt_NR() As Nullable(Of Decimal)
		Get
			Return m_Amnt_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Amnt_NR = value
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
	Public Property Store_Name_TX() As String
		Get
			Return m_Store_Name_TX
		End Get
		Set(ByVal value As String)
			m_Store_Name_TX = value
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
	Public Property Name() As String
		Get
			Return m_Name
		End Get
		Set(ByVal value As String)
			m_Name = value
		End Set
	End Property
	Public Property Doc_Num_TX() As String
		Get
			Return m_Doc_Num_TX
		End Get
		Set(ByVal value As String)
			m_Doc_Num_TX = value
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
	Public Property APROVCODE_TX() As String
		Get
			Return m_APROVCODE_TX
		End Get
		Set(ByVal value As String)
			m_APROVCODE_TX = value
		End Set
	End Property

End Class
