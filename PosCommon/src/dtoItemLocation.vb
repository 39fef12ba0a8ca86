''' <summary>
''' Holds one item-to-location link as a serializable set of values. Each property passes its
''' private field through unchanged, with no lookups or checks between the IDs and names. The
''' DtoGUID, IsInserted, HasChanges and IsDeleted members carry tracking state that only callers
''' set.
''' </summary>
<System.Serializable()> _
Public Class dtoItemLocation
	Private m_Item_Location_ID As Decimal?
	Private m_Item_ID As Decimal?
	Private m_Location_ID As Decimal?
	''' <summary>
	''' Receive_YN and Sale_YN are independent Strings. The class accepts any text and does not
	''' require one flag to agree with the other.
	''' </summary>
	Private m_Receive_YN As String
	Private m_Sale_YN As String
	Private m_Creat_DT As Date?
	Private m_Creat_BY As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Warehouse_ID As Decimal?
	''' <summary>
	''' Order_NR is a nullable value the class never compares or sorts by. Duplicate values across
	''' instances are not prevented here.
	''' </summary>
	Private m_Order_NR As Decimal?
	''' <summary>
	''' Location_Name_TX and Store_Name_TX are held as their own text. The class does not fill them
	''' from Location_ID or Store_ID, so the names stay as assigned.
	''' </summary>
	Private m_Location_Name_TX As String
	Private m_Store_ID As Decimal?
	Private m_Store_Name_TX As String
	''' <summary>
	''' Independent of Mod_DT: assigning one date never changes the other.
	''' </summary>
	Private m_OriginalMod_DT As Date?

	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Sub New()
	End Sub


	Public Property DtoGUID() As Guid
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
		Set(value As Boolean)
			m_IsInserted = value
		End Set
	End Property

	Public Property HasChanges() As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(value As Boolean)
			m_HasChanges = value
		End Set
	End Property

	''' <summary>
	''' Setting IsDeleted only flips the flag. The link's IDs and names remain in place and
	''' readable.
	''' </summary>
	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	Public Property Item_Location_ID() As Decimal?
		Get
			Return m_Item_Location_ID
		End Get
		Set(value As Decimal?)
			m_Item_Location_ID = value
		End Set
	End Property

	Public Property Item_ID() As Decimal?
		Get
			Return m_Item_ID
		End Get
		Set(value As Decimal?)
			m_Item_ID = value
		End Set
	End Property

	Public Property Location_ID() As Decimal?
		Get
			Return m_Location_ID
		End Get
		Set(value As Decimal?)
			m_Location_ID = value
		End Set
	End Property

	Public Property Receive_YN() As String
		Get
			Return m_Receive_YN
		End Get
		Set(value As String)
			m_Receive_YN = value
		End Set
	End Property

	Public Property Sale_YN() As String
		Get
			Return m_Sale_YN
		End Get
		Set(value As String)
			m_Sale_YN = value
		End Set
	End Property

	Public Property Creat_DT() As Date?
		Get
			Return m_Creat_DT
		End Get
		Set(value As Date?)
			m_Creat_DT = value
		End Set
	End Property

	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(value As String)
			m_Creat_BY = value
		End Set
	End Property

	Public Property Mod_DT() As Date?
		Get
			Return m_Mod_DT
		End Get
		Set(value As Date?)
			m_Mod_DT = value
		End Set
	End Property

	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(value As String)
			m_Mod_BY = value
		End Set
	End Property

	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(value As String)
			m_Activ_YN = value
		End Set
	End Property

	Public Property Warehouse_ID() As Decimal?
		Get
			Return m_Warehouse_ID
		End Get
		Set(value As Decimal?)
			m_Warehouse_ID = value
		End Set
	End Property

	Public Property Order_NR() As Decimal?
		Get
			Return m_Order_NR
		End Get
		Set(value As Decimal?)
			m_Order_NR = value
		End Set
	End Property

	Public Property Location_Name_TX() As String
		Get
			Return m_Location_Name_TX
		End Get
		Set(value As String)
			m_Location_Name_TX = value
		End Set
	End Property

	Public Property Store_ID() As Decimal?
		Get
			Return m_Store_ID
		End Get
		Set(value As Decimal?)
			m_Store_ID = value
		End Set
	End Property

	Public Property Store_Name_TX() As String
		Get
			Return m_Store_Name_TX
		End Get
		Set(value As String)
			m_Store_Name_TX = value
		End Set
	End Property

	Public Property OriginalMod_DT() As Date?
		Get
			Return m_OriginalMod_DT
		End Get
		Set(value As Date?)
			m_OriginalMod_DT = value
		End Set
	End Property
End Class
