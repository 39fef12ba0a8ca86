''' <summary>
''' Holds one row of the price-override audit report as serializable auto-properties. Each row pairs
''' the item and sale identifiers with the charged price, the earlier price, the user, and the
''' department and category names. Every field is filled from outside, and AuditType is a free
''' string with no fixed set of values here.
''' </summary>
<Serializable()> _
Public Class dtoV_AuditPriceOverridesReport

    Public Property DtoGUID As System.Guid

    Public Property IsInserted As Boolean

    Public Property HasChanges As Boolean

    Public Property IsDeleted As Boolean

    Public Property Item_ID() As System.Nullable(Of Decimal)

    Public Property Name_TX() As String

    Public Property Sku_TX() As String

    Public Property Sale_ID() As System.Nullable(Of Decimal)

    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)

    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)

    Public Property Desc_TX() As String

    Public Property Unit_Name_TX() As String

    Public Property Size_TX() As String

    Public Property Unit_Price_NR() As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Sits next to Unit_Price_NR. No property computes the difference, so any override amount is
    ''' worked out by the consumer.
    ''' </summary>
    Public Property Old_Price_NR() As System.Nullable(Of Decimal)

    Public Property User_ID() As System.Nullable(Of Decimal)

    Public Property Users_UserID() As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Visual Basic matches this name regardless of case, but reflection reports this lowercase
    ''' spelling.
    ''' </summary>
    Public Property username() As String

    Public Property Sale_DT() As System.Nullable(Of Date)

    Public Property Dept_Name_TX() As String

    Public Property Category_Name_TX() As String

    Public Property AuditType() As String

    Public Property Trans_Complete_DT() As System.Nullable(Of Date)

End Class
