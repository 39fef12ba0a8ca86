''' <summary>
''' Exposes seven shared read-only code strings, each returning text identical to its own property
''' name, which cannot be reassigned after type initialization.
''' </summary>
Public Class DB_Ref_Mix_Match_CD
    Public Shared ReadOnly Property BOGOF As String = "BOGOF"
    Public Shared ReadOnly Property BOGXF As String = "BOGXF"
    Public Shared ReadOnly Property BXGOF As String = "BXGOF"
    Public Shared ReadOnly Property BXGOP As String = "BXGOP"
    Public Shared ReadOnly Property BXGXF As String = "BXGXF"
    Public Shared ReadOnly Property BXGXP As String = "BXGXP"
    Public Shared ReadOnly Property CC As String = "CC"
End Class
