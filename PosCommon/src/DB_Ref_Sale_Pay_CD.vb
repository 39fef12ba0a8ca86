''' <summary>
''' Codes for payment types. "CC" is the same text as DB_Ref_Mix_Match_CD.CC, and EBT is a prefix of
''' EBTDEBIT, so compare only whole values, and only within this set.
''' </summary>
Public Class DB_Ref_Sale_Pay_CD

    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property AUTH As String = "AUTH"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property CASH As String = "CASH"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property CC As String = "CC"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property CHECK As String = "CHECK"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property EBT As String = "EBT"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property EBTDEBIT As String = "EBTDEBIT"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property GCARDR As String = "GCARDR"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property HOUSE_CHRG As String = "HOUSE_CHRG"
    ''' <remarks>Corresponds to DB constant</remarks>
    Public Shared ReadOnly Property MAC As String = "MAC"

End Class
