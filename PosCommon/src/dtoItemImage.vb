''' <summary>
''' Holds one item image record, including the raw image bytes, as a serializable set of values.
''' Each property returns or stores its private field unchanged, so the class performs no resizing,
''' encoding or validation. Tracking state in DtoGUID, IsInserted, HasChanges and IsDeleted is set
''' only by callers, exactly as in the other dto classes.
''' </summary>
<System.Serializable()> _
Public Class dtoItemImage
	Private m_Item_Image_ID As Decimal?
	Private m_Item_ID As Decimal?
	Private m_Item_Path_TX As String
	''' <summary>
	''' Arrays are reference types, so the setter stores the caller's array and the getter returns
	''' that same array. Writing into it afterwards changes the image held by this instance.
	''' </summary>
	Private m_Image_BT() As Byte
	Private m_Primary_YN As String
	Private m_Creat_DT As Date?
	Private m_Creat_BY As String
	Private m_Mod_DT As Date?
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	''' <summary>
	''' Web_Link_ID is a String here but Decimal? in dtoItem, so values need converting when moved
	''' between the two classes.
	''' </summary>
	Private m_Web_Link_ID As String
	Private m_Name_TX As String
	Private m_Alt_Text_TX As String
	''' <summary>
	''' Image_Dimensions_TX and Image_FileSize_NR are assigned separately. Nothing here computes
	''' them from Image_BT or keeps them in step when the bytes change.
	''' </summary>
	Private m_Image_Dimensions_TX As String
	Private m_Image_FileSize_NR As Decimal?
	''' <summary>
	''' Kept apart from Mod_DT; setting either date leaves the other unchanged.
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

	Public Property IsDeleted() As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(value As Boolean)
			m_IsDeleted = value
		End Set
	End Property

	Public Property Item_Image_ID() As Decimal?
		Get
			Return m_Item_Image_ID
		End Get
		Set(value As Decimal?)
			m_Item_Image_ID = value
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

	Public Property Item_Path_TX() As String
		Get
			Return m_Item_Path_TX
		End Get
		Set(value As String)
			m_Item_Path_TX = value
		End Set
	End Property

	Public Property Image_BT() As Byte()
		Get
			' Returns the stored array reference directly, or Nothing if no image bytes were
			' assigned.
			Return m_Image_BT
		End Get
		Set(value As Byte())
			m_Image_BT = value
		End Set
	End Property

	Public Property Primary_YN() As String
		Get
			Return m_Primary_YN
		End Get
		Set(value As String)
			m_Primary_YN = value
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

	Public Property Web_Link_ID() As String
		Get
			Return m_Web_Link_ID
		End Get
		Set(value As String)
			m_Web_Link_ID = value
		End Set
	End Property

	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(value As String)
			m_Name_TX = value
		End Set
	End Property

	Public Property Alt_Text_TX() As String
		Get
			Return m_Alt_Text_TX
		End Get
		Set(value As String)
			m_Alt_Text_TX = value
		End Set
	End Property

	Public Property Image_Dimensions_TX() As String
		Get
			Return m_Image_Dimensions_TX
		End Get
		Set(value As String)
			m_Image_Dimensions_TX = value
		End Set
	End Property

	Public Property Image_FileSize_NR() As Decimal?
		Get
			Return m_Image_FileSize_NR
		End Get
		Set(value As Decimal?)
			m_Image_FileSize_NR = value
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
