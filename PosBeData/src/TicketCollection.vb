' Bindable list type for Ticket objects, adding nothing to its base list.
Imports GalriVik
Imports PosCommon
Public Class TicketCollection
    Inherits BindingListView(Of Ticket)

End Class
