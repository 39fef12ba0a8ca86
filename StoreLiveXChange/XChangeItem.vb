''' <summary>
''' One catalog item as a supplier feed sends it. The JSON member names of the feeds are these
''' property names.
''' </summary>
Public Class XChangeItem

#Region " Members "

    Private m_CaseUPC As String = String.Empty

#End Region
#Region " Properties "

    ''' <summary>
    ''' Item name; "ERROR" on the single item that a failed fetch returns.
    ''' </summary>
    Public Property ItemName As String
    ''' <summary>
    ''' The supplier's item number, which identifies the item from one fetch to the next.
    ''' </summary>
    Public Property ItemNum As String
    Public Property Ingredients As String
    Public Property ItemSize As String
    Public Property UnitOfMeasure As String
    Public Property Mfg As String
    Public Property CategoryCode As String
    Public Property ImageURL As String
    Public Property UPC As String
    Public Property PLU As String
    Public Property Last_PurchaseDate As Nullable(Of Date)
    ''' <summary>
    ''' Case price.
    ''' </summary>
    Public Property Price As Decimal
    Public Property Unit_Price As Nullable(Of Decimal)
    ''' <summary>
    ''' Case cost.
    ''' </summary>
    Public Property Cost As Decimal
    Public Property Unit_Cost As Nullable(Of Decimal)

    ''' <summary>
    ''' UPC of the case; never Nothing (a missing value reads as an empty string).
    ''' </summary>
    Public Property CaseUPC As String
        Get
            Return m_CaseUPC
        End Get
        Set(value As String)
            m_CaseUPC = If(value, String.Empty)
        End Set
    End Property

#End Region
#Region " Shared Methods "

    ''' <summary>
    ''' The list a failed fetch returns: one item named "ERROR" whose ingredients hold the reason.
    ''' </summary>
    Friend Shared Function ErrorList(ByVal reason As String) As List(Of XChangeItem)
        Return New List(Of XChangeItem) From {New XChangeItem With {.ItemName = "ERROR", .Ingredients = reason}}
    End Function

#End Region

End Class
