''' <summary>
''' Carries one row of the voided-sales audit report as serializable auto-properties. A row names
''' the sale, register, store and user and gives the sale total. All values are assigned from
''' outside, and the Nullable fields stay without a value when nothing is set.
''' </summary>
<Serializable()> _
Public Class dtoV_AuditVoidedSalesReport

    Public Property DtoGUID As System.Guid

    Public Property IsInserted As Boolean

    Public Property HasChanges As Boolean

    Public Property IsDeleted As Boolean

    Public Property Sale_ID() As System.Nullable(Of Decimal)

    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)

    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)

    Public Property Trans_DT() As System.Nullable(Of Date)

    ''' <summary>
    ''' Typed Nullable(Of Decimal) here, unlike the String UserNum of the large-discount object.
    ''' </summary>
    Public Property UserNum() As System.Nullable(Of Decimal)

    Public Property Users_UserID() As System.Nullable(Of Decimal)

    Public Property Store_ID() As System.Nullable(Of Decimal)

    Public Property Store_Name() As String

    Public Property UserFullName() As String

    Public Property UserName() As String

    Public Property AuditType() As String

    Public Property Trans_Complete_DT() As System.Nullable(Of Date)

    Public Property Total_NR() As System.Nullable(Of Decimal)

End Class
