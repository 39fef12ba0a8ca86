''' <summary>
''' Holds one row of a transaction discount report as a serializable object, pairing a store and a
''' discount name with an amount, a quantity and a sale date. Its properties only read and write
''' their backing fields. DtoGUID, IsInserted, HasChanges and IsDeleted are set only by callers.
''' </summary>
<System.Serializable()> Public Class dtoV_TransactionDiscountReport
Private m_Store_ID As Nullable(Of Decimal)
Private m_Store_Name_TX As String
Private m_Discount_Name_TX As String
''' <summary>
''' Amnt_Nr and Qty are separate Nullable values. Nothing here multiplies or totals them, so an
''' Amnt_Nr of 5 with a Qty of 3 stays 5.
''' </summary>
Private m_Amnt_Nr As Nullable(Of Decimal)
Private m_Qty As Nullable(Of Decimal)
''' <summary>
''' Nothing here means no sale date was supplied, which is different from the default Date value.
''' </summary>
Private m_Sale_DT As Nullable(Of Date)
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
Public Property Discount_Name_TX() As String
Get
Return m_Discount_Name_TX
End Get
Set(ByVal value As String)
m_Discount_Name_TX = value
End Set
End Property
Public Property Amnt_Nr() As Nullable(Of Decimal)
Get
Return m_Amnt_Nr
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Amnt_Nr = value
End Set
End Property
Public Property Qty() As Nullable(Of Decimal)
Get
Return m_Qty
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Qty = value
End Set
End Property
Public Property Sale_DT() As Nullable(Of Date)
Get
Return m_Sale_DT
End Get
Set(ByVal value As Nullable(Of Date))
m_Sale_DT = value
End Set
End Property
End Class
