''' <summary>
''' One nutrient line of a label's nutrition facts, held in Ticket.Nutrients. No code reads a
''' member of it yet, so it carries none.
''' </summary>
Public Class NutrifactItem
End Class
