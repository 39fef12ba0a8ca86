''' <summary>
''' Carries one row of the large-discount audit report as a serializable bag of auto-properties. The
''' row joins sale header values (store, register, sale number, dates, total), line values (item,
''' quantity, dollars, percent), and the user, customer, department and category names. No member
''' computes anything, so Sale_Percent_NR and Dol_Sold_NR hold only what the loader assigns.
''' </summary>
<Serializable()> _
Public Class dtoV_AuditLargeDiscountReport

    Public Property DtoGUID As System.Guid

    ''' <summary>
    ''' The three state flags start False and are independent. The class does not stop IsInserted
    ''' and IsDeleted from both being True, so callers keep them consistent.
    ''' </summary>
    Public Property IsInserted As Boolean

    Public Property HasChanges As Boolean

    Public Property IsDeleted As Boolean

    Public Property Sale_ID() As System.Nullable(Of Decimal)

    Public Property Store_ID() As System.Nullable(Of Decimal)

    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)

    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)

    Public Property Sale_DT() As System.Nullable(Of Date)

    Public Property Trans_Complete_DT() As System.Nullable(Of Date)

    Public Property Total_NR() As System.Nullable(Of Decimal)

    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)

    Public Property Item_ID() As System.Nullable(Of Decimal)

    Public Property Sku_TX() As String

    Public Property Name_TX() As String

    Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)

    Public Property Ref_Sale_Dtl_CD() As String

    Public Property Dept_ID() As System.Nullable(Of Decimal)

    Public Property Category_ID() As System.Nullable(Of Decimal)

    Public Property Dol_Sold_NR() As System.Nullable(Of Decimal)

    Public Property UserName() As String

    ''' <summary>
    ''' UserNum is a String here, while the voided-sales object types it as Nullable(Of Decimal), so
    ''' code that moves values between the two must convert it.
    ''' </summary>
    Public Property UserNum() As String

    Public Property Cust_ID() As System.Nullable(Of Decimal)

    Public Property CustName() As String

    Public Property Card_No_TX() As String

    Public Property Dept_Name_TX() As String

    Public Property Category_Name_TX() As String

    Public Property Users_UserID() As System.Nullable(Of Decimal)

    Public Property Sale_Percent_NR() As System.Nullable(Of Decimal)

    Public Property Store_Name_TX() As String

    Public Property AuditType() As String

End Class
