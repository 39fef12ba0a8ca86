' Binding-list collection type for PunchError items, adding no members.
Option Strict On
imports GalriVik
Public Class PunchErrorCollection
    Inherits BindingListView(Of PunchError)

End Class
