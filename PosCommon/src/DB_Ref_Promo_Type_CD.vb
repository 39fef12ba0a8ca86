''' <summary>
''' Exposes six shared read-only code strings, each identical to its property name; under binary
''' string comparison, a stored value matches only with this exact casing.
''' </summary>
Public Class DB_Ref_Promo_Type_CD
    Public Shared ReadOnly Property EQUALLESSERPERCENT As String = "EQUALLESSERPERCENT"
    Public Shared ReadOnly Property PROMO As String = "PROMO"
    Public Shared ReadOnly Property REGPRICE As String = "REGPRICE"
    Public Shared ReadOnly Property SALE As String = "SALE"
    Public Shared ReadOnly Property SPLITPRICE As String = "SPLITPRICE"
    Public Shared ReadOnly Property TIEREDPRICE As String = "TIEREDPRICE"
End Class
