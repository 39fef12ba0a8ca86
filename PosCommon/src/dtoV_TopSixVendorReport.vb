''' <summary>
''' Holds one row of a vendor sales summary in serializable form: an ExtPrice amount per vendor for
''' a store and sale date, plus two text flags. Properties are bare accessors over private fields,
''' and DtoGUID with the three tracking flags change only when a caller sets them.
''' </summary>
<System.Serializable()> Public Class dtoV_TopSixVendorReport
Private m_ExtPrice As Nullable(Of Decimal)
''' <summary>
''' Lower-case names are kept as they stand. vendorid and vendorname are separate fields, and
''' nothing here keeps them consistent.
''' </summary>
Private m_vendorid As Nullable(Of Decimal)
Private m_vendorname As String
Private m_Sale_DT As Nullable(Of Date)
Private m_Store_ID As Nullable(Of Decimal)
Private m_Default_Vendor_YN As String
Private m_exclude_from_report_yn As String
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
Private m_HasChanges As Boolean
Private m_IsDeleted As Boolean
''' <summary>
''' Leaves every field at its default, so ExtPrice starts as Nothing rather than zero until
''' assigned.
''' </summary>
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
Public Property ExtPrice() As Nullable(Of Decimal)
Get
Return m_ExtPrice
End Get
Set(ByVal value As Nullable(Of Decimal))
m_ExtPrice = value
End Set
End Property
Public Property vendorid() As Nullable(Of Decimal)
Get
Return m_vendorid
End Get
Set(ByVal value As Nullable(Of Decimal))
m_vendorid = value
End Set
End Property
Public Property vendorname() As String
Get
Return m_vendorname
End Get
Set(ByVal value As String)
m_vendorname = value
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
Public Property Store_ID() As Nullable(Of Decimal)
Get
Return m_Store_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Store_ID = value
End Set
End Property
''' <summary>
''' Any string, including Nothing, is accepted, and no Y/N check is made here.
''' </summary>
Public Property Default_Vendor_YN() As String
Get
Return m_Default_Vendor_YN
End Get
Set(ByVal value As String)
m_Default_Vendor_YN = value
End Set
End Property
Public Property exclude_from_report_yn() As String
Get
Return m_exclude_from_report_yn
End Get
Set(ByVal value As String)
m_exclude_from_report_yn = value
End Set
End Property
End Class
