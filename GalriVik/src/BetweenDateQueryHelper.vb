''' <summary>
''' One between-dates filter on Field, from StartDate to EndDate. Both truncation flags default
''' to True.
''' </summary>
Public Class BetweenDateQueryHelper

    Public Field As String = "" ' The Field To Filter On (Between Fields)
    Public StartDate As DateTime ' Start Date
    Public EndDate As DateTime ' End Date
    Public TruncDateField As Boolean = True
    Public TruncParameterField As Boolean = True
End Class
