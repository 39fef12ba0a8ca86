''' <summary>
''' Exposes twelve shared read-only code strings, each returning exactly its upper-case property
''' name. Because they are properties rather than Const fields, they work in ordinary comparisons
''' and Select Case but not in constant expressions such as attribute arguments.
''' </summary>
Public Class DB_Ref_Price_CD
    Public Shared ReadOnly Property COST As String = "COST"
    Public Shared ReadOnly Property DISCOUNT As String = "DISCOUNT"
    Public Shared ReadOnly Property DISCOUNTPER As String = "DISCOUNTPER"
    Public Shared ReadOnly Property ITEMDISCDOL As String = "ITEMDISCDOL"
    Public Shared ReadOnly Property ITEMDISCPER As String = "ITEMDISCPER"
    Public Shared ReadOnly Property MIX As String = "MIX"
    Public Shared ReadOnly Property OTSSP As String = "OTSSP"
    Public Shared ReadOnly Property SALEDISCDOL As String = "SALEDISCDOL"
    Public Shared ReadOnly Property SALEDISCPER As String = "SALEDISCPER"
    Public Shared ReadOnly Property SLPRC As String = "SLPRC"
    Public Shared ReadOnly Property SURCHARGE As String = "SURCHARGE"
    Public Shared ReadOnly Property SURCHARGEPER As String = "SURCHARGEPER"

End Class
