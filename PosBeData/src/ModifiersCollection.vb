' Holds a bindable list of modifiers, capturing Categories and Values from a fresh Modifiers at
' construction.
Imports GalriVik
Imports PosCommon

Public Class ModifiersCollection : Inherits BindingListView(Of Modifiers)
    Private m_Categories As String
    Private m_Values As String

    Public Sub New(dm As DataManager)
        Dim t As New Modifiers
        m_Categories = t.Categories
        m_Values = t.Values
    End Sub
End Class
