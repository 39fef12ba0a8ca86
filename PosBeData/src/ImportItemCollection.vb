' Holds a bindable list of import line items that can be grown from the UI. AddNewCore and both
' NewImportItem overloads end in the same path: a plain ImportItem is appended with Add and
' returned.
Imports GalriVik
Imports PosCommon

Public Class ImportItemCollection
    Inherits BindingListView(Of ImportItem)

    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager As DataManager
        Get
            Return (m_DataManager)
        End Get
    End Property

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Protected Overrides Function AddNewCore() As Object
        Return NewImportItem()
    End Function

    Public Function NewImportItem() As ImportItem
        Return NewImportItem(True)
    End Function

    Public Function NewImportItem(ByVal LoadDefaults As Boolean) As ImportItem

        Dim model As New ImportItem

        Me.Add(model)
        Return model

    End Function


End Class
