''' <summary>
''' Carries one row of the removed-items audit report as serializable auto-properties with no
''' behaviour. A row links the removed item (SKU, name, description, price, quantity) to its sale,
''' register, user and customer. It also carries the department and category names, so a report can
''' group rows without further lookups.
''' </summary>
<Serializable()> _
Public Class dtoV_AuditRemovedItemsReport

    Public Property DtoGUID As System.Guid

    Public Property IsInserted As Boolean

    Public Property HasChanges As Boolean

    Public Property IsDeleted As Boolean

    Public Property Item_ID() As System.Nullable(Of Decimal)

    Public Property Sale_ID() As System.Nullable(Of Decimal)

    Public Property Sku_TX() As String

    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)

    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)

    Public Property Name_TX() As String

    Public Property Desc_TX() As String

    Public Property Unit_Price_NR() As System.Nullable(Of Decimal)

    Public Property Trans_DT() As System.Nullable(Of Date)

    Public Property User_ID() As System.Nullable(Of Decimal)

    ''' <summary>
    ''' User_ID and Users_UserID are two separate nullable values, and nothing in this class ties
    ''' one to the other.
    ''' </summary>
    Public Property Users_UserID() As System.Nullable(Of Decimal)

    Public Property username() As String

    Public Property Cust_ID() As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Named Customer_Name_TX here but CustName in the return and large-discount objects, so any
    ''' mapping shared across these classes must handle both names.
    ''' </summary>
    Public Property Customer_Name_TX() As String

    Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)

    Public Property AuditType() As String

    Public Property Category_Name_TX() As String

    Public Property Dept_Name_TX() As String

    Public Property Trans_Complete_DT() As System.Nullable(Of Date)

End Class
