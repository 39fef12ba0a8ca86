''' <summary>
''' Holds one record of values, ten data fields plus four tracking members, each behind a property
''' that only stores and returns it. Callers set and read the fields directly, and the class neither
''' stamps times or users nor compares any two fields. Mod_DT and OriginalMod_DT are two independent
''' slots, so any relation between them is kept only by the code that fills them. Being
''' Serializable, the object carries every private field when serialized.
''' </summary>
<Serializable()> _
Public Class dtoV_PickListDetail
	Private m_Item_ID As Nullable(Of Decimal)
	Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
	Private m_Transfer_ID As Nullable(Of Decimal)
	''' <summary>
	''' Last_Transfer_Qty_NR is only stored. The class does not compare it with anything or update
	''' it when other fields change.
	''' </summary>
	Private m_Last_Transfer_Qty_NR As Nullable(Of Decimal)
	Private m_Mod_DT As Nullable(Of DateTime)
	''' <summary>
	''' Activ_YN is an unrestricted String, and the setter accepts any text or Nothing.
	''' </summary>
	Private m_Activ_YN As String
	Private m_Mod_BY As String
	Private m_Creat_BY As String
	Private m_Creat_DT As Nullable(Of DateTime)
	''' <summary>
	''' OriginalMod_DT is separate from Mod_DT, and assigning Mod_DT never copies into it, so a
	''' caller that needs both must set each. Comparing the two with = gives Nothing if either one
	''' is missing.
	''' </summary>
	Private m_OriginalMod_DT As Nullable(Of DateTime)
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

	Public Property Item_ID() As Nullable(Of Decimal)
		Get
			Return m_Item_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Item_ID = value
		End Set
	End Property
	Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_Transfer_Dtl_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Transfer_Dtl_ID = value
		End Set
	End Property
	Public Property Transfer_ID() As Nullable(Of Decimal)
		Get
			Return m_Transfer_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Transfer_ID = value
		End Set
	End Property
	Public Property Last_Transfer_Qty_NR() As Nullable(Of Decimal)
		Get
			Return m_Last_Transfer_Qty_NR
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Last_Transfer_Qty_NR = value
		End Set
	End Property
	Public Property Mod_DT() As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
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
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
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
	Public Property Creat_DT() As Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Public Property OriginalMod_DT() As Nullable(Of DateTime)
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_OriginalMod_DT = value
		End Set
	End Property

End Class
