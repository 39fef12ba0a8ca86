' Reports whether a unit text is a weight: non-letters and one trailing s are removed and it is
' lowercased, so "Lbs." matches "lb".
Imports System.Text.RegularExpressions

Public Module UnitHelper
    Function IsWeight(unit As String)
        Dim weightUnits() As String = New String() {"lb", "oz", "g", "pound", "ounce", "gram"}
        Dim unitnew = unit
        unitnew = Regex.Replace(unitnew, "[^a-zA-Z]", "")
        unitnew = Regex.Replace(unitnew, "[sS]$", "")
        unitnew = unitnew.ToLower
        Return weightUnits.Contains(unitnew)

    End Function

End Module
