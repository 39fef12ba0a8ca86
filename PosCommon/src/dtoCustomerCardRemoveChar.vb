''' <summary>
''' Holds the same card fields as dtoCustomerCard plus one extra string, RemoveCharsCard_TX. Neither
''' class inherits from the other, so an instance of one cannot be used where the other type is
''' expected.
''' </summary>
<Serializable()> _
Public Class dtoCustomerCardRemoveChar

#Region " Public Property Definitions "
    Public Property DtoGUID() As Guid

	Public Property IsInserted() As Boolean

	Public Property HasChanges() As Boolean

	Public Property IsDeleted() As Boolean

	Public Property Cust_Card_ID() As Decimal? 

	Public Property Cust_ID() As Decimal? 

	Public Property Card_TX() As String

	Public Property Card_Name_TX() As String

	Public Property Creat_DT() As Date? 

	Public Property Creat_BY() As String

	Public Property Mod_DT() As Date? 

	Public Property Mod_BY() As String

	Public Property Activ_YN() As String

	Public Property Ref_Customer_Card_CD() As String

	Public Property StoreLiveCloud_Cust_Card_ID() As Decimal? 

	Public Property Primary_Card_YN() As String

	Public Property StoreLiveCloud_LastLocalUpdate_DT() As Date? 

	Public Property Payment_Processor_Card_TX() As String

    ''' <summary>
    ''' RemoveCharsCard_TX is stored apart from Card_TX; nothing in the class derives either value
    ''' from the other.
    ''' </summary>
    Public Property RemoveCharsCard_TX() As String

	Public Property OriginalMod_DT() As Date?

#End Region

End Class
