''' <summary>
''' Codes for sale detail lines. SALEDISC and SALEDISCDTL are separate codes, and ITEMDISC here is
''' not the same key as ITEMDISCDOL or ITEMDISCPER in DB_Ref_Price_CD.
''' </summary>
Public Class DB_Ref_Sale_Dtl_CD

    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property GIFTCARD As String = "GIFTCARD"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property HOUSEPYMT As String = "HOUSEPYMT"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property ITEMDISC As String = "ITEMDISC"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property MERCH As String = "MERCH"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property MFGDISC As String = "MFGDISC"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property SALEDISC As String = "SALEDISC"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property SALEDISCDTL As String = "SALEDISCDTL"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property TAX As String = "TAX"

End Class
