''' <summary>
''' Describes an IN filter on MainQueryField whose values come from SelectCommand and the
''' parameter collections here. Setting NotIn to True requests NOT IN instead.
''' </summary>
Public Class INQueryHelper
    Public NotIn As Boolean = False
    Public MainQueryField As String = "" ' Field To Filter On (In And Not In)
    Public SelectCommand As String = "" ' Select Command Text To Be Used As The Where Filter
    Public WhereParams As Hashtable = New Hashtable() ' Used For The Select Statement's Where Filter
    Public GreaterThanParams As Hashtable = New Hashtable() ' Add Support For GreaterThan
    Public DateParams As Hashtable = New Hashtable()
    Public BetweenDateTruncParams As ArrayList = New ArrayList
    Public InCharValues As List(Of String) = New List(Of String)
    Public ContainsParams As Hashtable = New Hashtable()
End Class
