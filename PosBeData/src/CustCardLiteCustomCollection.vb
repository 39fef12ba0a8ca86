' Declares a bindable list type for CustCardLiteCustom objects, with no members of its own.
Imports GalriVik

Public Class CustCardLiteCustomCollection
    Inherits BindingListView(Of CustCardLiteCustom)


End Class
