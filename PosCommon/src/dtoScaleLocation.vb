''' <summary>
''' Holds one location record and an array of dtoScale children as a serializable bag of values with
''' no behaviour; every property reads or writes its private field with no checks. Runtime
''' serialization copies every private field, including the child array and the DtoGUID, IsInserted,
''' HasChanges and IsDeleted flags. No setter changes those flags or OriginalMod_DT on its own.
''' </summary>
<Serializable()> _
Public Class dtoScaleLocation
	''' <summary>
	''' The child array is held by reference: the getter returns this same object. Assigning Nothing
	''' leaves the location with no array at all rather than an empty one.
	''' </summary>
	Private m_Scales As dtoScale()
	Private m_Scale_Location_ID As Nullable(Of Decimal)
	Private m_Value_TX As String
	Private m_Type_CD As String
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	''' <summary>
	''' This stays Nothing until assigned. A VB = comparison against a Nothing value yields Nothing,
	''' which an If treats as False, so matching locations by this value needs a HasValue check
	''' first.
	''' </summary>
	Private m_Store_ID As Nullable(Of Decimal)
	Private m_Path_TX As String
	Private m_Name_TX As String
	''' <summary>
	''' This numeric identifier is stored with no lookup or range check.
	''' </summary>
	Private m_Ref_Scale_Dept_ID As Nullable(Of Decimal)
	''' <summary>
	''' Assigning Mod_DT never updates this field, so it keeps whatever value a caller last set.
	''' </summary>
	Private m_OriginalMod_DT As Nullable(Of DateTime)
	Private m_DtoGUID As System.Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean

	Public Property Scales() As dtoScale()
		Get
			Return m_Scales
		End Get
		Set(ByVal value As dtoScale())
			' The setter stores the caller's array without copying it, so later edits to that
			' array appear here.
			m_Scales = value
		End Set
	End Property
	Public Property DtoGUID As System.Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As System.Guid)
			m_DtoGUID = value
		End Set
	End Property
	Public Property IsInserted As Boolean
		Get
			Return m_IsInserted
		End Get
		Set(ByVal value As Boolean)
			m_IsInserted = value
		End Set
	End Property
	''' <summary>
	''' Only this setter changes m_HasChanges; edits through the other properties leave it alone.
	''' </summary>
	Public Property HasChanges As Boolean
		Get
			Return m_HasChanges
		End Get
		Set(ByVal value As Boolean)
			m_HasChanges = value
		End Set
	End Property
	Public Property IsDeleted As Boolean
		Get
			Return m_IsDeleted
		End Get
		Set(ByVal value As Boolean)
			m_IsDeleted = value
		End Set
	End Property
	Public Property Scale_Location_ID As Nullable(Of Decimal)
		Get
			Return m_Scale_Location_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Scale_Location_ID = value
		End Set
	End Property
	Public Property Value_TX As String
		Get
			Return m_Value_TX
		End Get
		Set(ByVal value As String)
			m_Value_TX = value
		End Set
	End Property
	Public Property Type_CD As String
		Get
			Return m_Type_CD
		End Get
		Set(ByVal value As String)
			m_Type_CD = value
		End Set
	End Property
	Public Property Creat_DT As Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Public Property Creat_BY As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Public Property Mod_DT As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	Public Property Mod_BY As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
		End Set
	End Property
	Public Property Activ_YN As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Public Property Store_ID As Nullable(Of Decimal)
		Get
			Return m_Store_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Store_ID = value
		End Set
	End Property
	''' <summary>
	''' The text is stored as given, and nothing checks its form or whether it is Nothing.
	''' </summary>
	Public Property Path_TX As String
		Get
			Return m_Path_TX
		End Get
		Set(ByVal value As String)
			m_Path_TX = value
		End Set
	End Property
	Public Property Name_TX As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal value As String)
			m_Name_TX = value
		End Set
	End Property
	Public Property Ref_Scale_Dept_ID As Nullable(Of Decimal)
		Get
			Return m_Ref_Scale_Dept_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Ref_Scale_Dept_ID = value
		End Set
	End Property
	Public Property OriginalMod_DT As Nullable(Of DateTime)
		Get
			Return m_OriginalMod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_OriginalMod_DT = value
		End Set
	End Property
End Class
