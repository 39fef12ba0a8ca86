''' <summary>
''' Carries one record's fields as serializable auto-properties, with bookkeeping flags that the
''' class itself never sets.
''' </summary>
<Serializable()> _
Public Class dtoCustGroup

#Region " Public Property Definitions "
	Public Property DtoGUID() As Guid

	Public Property IsInserted() As Boolean

	Public Property HasChanges() As Boolean

	Public Property IsDeleted() As Boolean

	Public Property Cust_Group_ID() As Decimal?

	Public Property Activ_YN() As String

	Public Property Creat_BY() As String

	Public Property Creat_DT() As Date? 

	Public Property Mod_BY() As String

	Public Property Mod_DT() As Date? 

	Public Property Cust_ID() As Decimal? 

	Public Property Ref_Cust_Group_ID() As Decimal? 

	Public Property Formula_TX() As String

	Public Property Name_TX() As String

	''' <summary>
	''' OriginalMod_DT is separate from Mod_DT, so assigning Mod_DT leaves it unchanged and callers
	''' must keep both values themselves.
	''' </summary>
	Public Property OriginalMod_DT() As Date?

#End Region

End Class
