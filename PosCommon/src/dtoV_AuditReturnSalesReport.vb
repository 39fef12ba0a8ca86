''' <summary>
''' Holds one row of the return-sales audit report as serializable auto-properties. Each row
''' describes two sales at once. The first group covers the sale and line the item came from, and
''' the Return_ and returnsaleid fields cover the sale on which it came back, each with its own sale
''' number, date, register, store and user. No member relates the two groups, so the loader keeps
''' them paired.
''' </summary>
<Serializable()> _
Public Class dtoV_AuditReturnSalesReport

    Public Property DtoGUID As System.Guid

    Public Property IsInserted As Boolean

    Public Property HasChanges As Boolean

    Public Property IsDeleted As Boolean

    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)

    Public Property Sale_ID() As System.Nullable(Of Decimal)

    Public Property Item_ID() As System.Nullable(Of Decimal)

    Public Property Sku_TX() As String

    Public Property Name_TX() As String

    Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Stored beside Qty_Sold_NR rather than derived from it. The two can differ, and the class
    ''' does nothing to reconcile them.
    ''' </summary>
    Public Property Calc_Qty_Sold() As System.Nullable(Of Decimal)

    Public Property POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)

    Public Property Return_ID() As System.Nullable(Of Decimal)

    Public Property Dept_ID() As System.Nullable(Of Decimal)

    Public Property Category_ID() As System.Nullable(Of Decimal)

    Public Property CustName() As String

    Public Property Store_ID() As System.Nullable(Of Decimal)

    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)

    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)

    Public Property Sale_DT() As System.Nullable(Of Date)

    Public Property Trans_DT() As System.Nullable(Of Date)

    Public Property Trans_Complete_DT() As System.Nullable(Of Date)

    Public Property Users_UserID() As System.Nullable(Of Decimal)

    Public Property User_ID() As System.Nullable(Of Decimal)

    Public Property UserName() As String

    ''' <summary>
    ''' From here the Return_ fields describe the returning sale, separate from Sale_ID, Reg_Num_NR
    ''' and Store_ID above.
    ''' </summary>
    Public Property Return_POS_Sale_NR() As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Lowercase and lacking the Return_ prefix, but grouped with the returning-sale fields.
    ''' Binding by name must use this exact spelling.
    ''' </summary>
    Public Property returnsaleid() As System.Nullable(Of Decimal)

    Public Property Return_POS_Sale_DT() As System.Nullable(Of Date)

    Public Property Return_Reg_No() As System.Nullable(Of Decimal)

    Public Property Return_Store_ID() As System.Nullable(Of Decimal)

    Public Property Return_User_ID() As System.Nullable(Of Decimal)

    Public Property Category_Name_TX() As String

    Public Property Dept_Name_TX() As String

    Public Property Dol_Sold_NR() As System.Nullable(Of Decimal)

    Public Property AuditType() As String

End Class
