''' <summary>
''' Represents one setting as a serializable record. Its value may be held as text in Value_TX, as
''' raw bytes in Value_BL, or in both, alongside store and user scope keys and audit fields. Every
''' property simply reads or writes its private field, so the class keeps no rule between fields.
''' Encrypt_YN, for instance, changes nothing about how Value_TX or Value_BL are stored. DtoGUID and
''' the three Boolean state flags are left for callers to set.
''' </summary>
<Serializable()> 
Public Class dtoSetting
	Private m_DtoGUID As Guid
	Private m_IsInserted As Boolean
	Private m_HasChanges As Boolean
	Private m_IsDeleted As Boolean
	''' <summary>
	''' Unlike the neighbouring DTOs, these fields carry no column comments, so no widths are
	''' recorded. Numeric keys still use Nullable Decimal and may be Nothing.
	''' </summary>
	Private m_Setting_ID As Nullable(Of Decimal)
	Private m_Ref_Setting_CD As String
	Private m_Value_TX As String
	''' <summary>
	''' Store_ID and User_ID are both nullable and independent, so the class allows either, both or
	''' neither to be set.
	''' </summary>
	Private m_Store_ID As Nullable(Of Decimal)
	Private m_User_ID As Nullable(Of Decimal)
	Private m_Creat_DT As Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	''' <summary>
	''' Kept as a plain string flag; no code in this class reads it or acts on it.
	''' </summary>
	Private m_Encrypt_YN As String
	''' <summary>
	''' Arrays are reference types, and the getter returns the stored reference itself. A caller
	''' that edits the returned bytes therefore changes this instance too.
	''' </summary>
	Private m_Value_BL As Byte()
	Private m_Setting_Group_CD As String
	Private m_Ref_Settings_Type_CD As String
    Private m_OriginalMod_DT As Nullable(Of DateTime)

	Property DtoGUID As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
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
	''' No setter here raises this flag; it reflects only what callers assign.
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

    Property Setting_ID() As Nullable(Of Decimal)
        Get
            Return m_Setting_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Setting_ID = value
        End Set
    End Property
	Property Ref_Setting_CD() As String
		Get
			Return m_Ref_Setting_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Setting_CD = value
		End Set
	End Property
	Property Value_TX() As String
		Get
			Return m_Value_TX
		End Get
		Set(ByVal value As String)
			m_Value_TX = value
		End Set
	End Property
	Property Store_ID() As Nullable(Of Decimal)
		Get
			Return m_Store_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_Store_ID = value
		End Set
	End Property
	Property User_ID() As Nullable(Of Decimal)
		Get
			Return m_User_ID
		End Get
		Set(ByVal value As Nullable(Of Decimal))
			m_User_ID = value
		End Set
	End Property
	Property Creat_DT() As Nullable(Of DateTime)
		Get
			Return m_Creat_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Creat_DT = value
		End Set
	End Property
	Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			m_Creat_BY = value
		End Set
	End Property
	Property Mod_DT() As Nullable(Of DateTime)
		Get
			Return m_Mod_DT
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			m_Mod_DT = value
		End Set
	End Property
	Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			m_Mod_BY = value
		End Set
	End Property
	Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			m_Activ_YN = value
		End Set
	End Property
	Property Encrypt_YN() As String
		Get
			Return m_Encrypt_YN
		End Get
		Set(ByVal value As String)
			m_Encrypt_YN = value
		End Set
	End Property
	''' <summary>
	''' Assigning a new array replaces the stored reference, and assigning Nothing clears the byte
	''' value without affecting Value_TX.
	''' </summary>
	Property Value_BL() As Byte()
		Get
			Return m_Value_BL
		End Get
		Set(ByVal value As Byte())
			m_Value_BL = value
		End Set
	End Property
	Property Setting_Group_CD() As String
		Get
			Return m_Setting_Group_CD
		End Get
		Set(ByVal value As String)
			m_Setting_Group_CD = value
		End Set
	End Property
	''' <summary>
	''' Setting_Group_CD, Ref_Settings_Type_CD and Ref_Setting_CD are separate strings that are not
	''' cross-checked here.
	''' </summary>
	Property Ref_Settings_Type_CD() As String
		Get
			Return m_Ref_Settings_Type_CD
		End Get
		Set(ByVal value As String)
			m_Ref_Settings_Type_CD = value
		End Set
	End Property
    ''' <summary>
    ''' Stored independently of Mod_DT; assigning one leaves the other as it was.
    ''' </summary>
    Public Property OriginalMod_DT As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value

        End Set
    End Property
End Class
