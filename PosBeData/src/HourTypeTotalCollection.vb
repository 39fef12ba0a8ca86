' Declares a bindable list of hour type totals with no members of its own.
Imports GalriVik

Public Class HourTypeTotalCollection
    Inherits BindingListView(Of HourTypeTotal)


End Class
