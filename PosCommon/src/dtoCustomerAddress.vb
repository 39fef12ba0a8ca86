''' <summary>
''' Holds one address record as serializable auto-properties; every value, including the insert,
''' change and delete flags, is set only by outside code.
''' </summary>
<Serializable()> _
Public Class dtoCustomerAddress

#Region " Public Property Definitions "
    Public Property DtoGUID() As Guid

	Public Property IsInserted() As Boolean

	Public Property HasChanges() As Boolean

	Public Property IsDeleted() As Boolean

	''' <summary>
	''' Address_ID, Cust_ID, User_ID and Vendor_ID are all nullable, so the class does not require
	''' any one of them to be set.
	''' </summary>
	Public Property Address_ID() As Decimal? 

	Public Property Cust_ID() As Decimal? 

	Public Property User_ID() As Decimal? 

	Public Property Address_TX() As String

	Public Property City_TX() As String

	Public Property State_TX() As String

	Public Property Zip_TX() As String

	Public Property Country_TX() As String

	Public Property Creat_DT() As Date? 

	Public Property Creat_BY() As String

	Public Property Mod_DT() As Date? 

	Public Property Mod_BY() As String

	Public Property Activ_YN() As String

	Public Property Ref_Address_CD() As String

	Public Property Vendor_ID() As Decimal? 

	Public Property Address_Type_TX() As String

	Public Property Default_YN() As String

	Public Property OriginalMod_DT() As Date?

#End Region

End Class
