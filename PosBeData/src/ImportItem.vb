''' <summary>
''' Holds one product row as two parallel sets of auto-properties: those prefixed Item and those
''' prefixed Import, such as ItemPrice beside ImportPrice. It also holds two flags, Selected and
''' HasBeenMerged, and a computed Margin. The class has no logic linking the two sets, and only
''' Margin derives a value, from the Item-side price and cost alone.
''' </summary>
Public Class ImportItem
    Public Property ItemID As Integer
    Public Property ItemNum As String
    Public Property ItemName As String
    Public Property ItemStyle As String
    Public Property ItemSize As String
    Public Property ItemColor As String
    Public Property ItemVendorPartNo As String
    Public Property ItemCatCost As Decimal
    Public Property ItemPrice As Decimal
    Public Property ItemPkgQty As Decimal
    Public Property ItemUPC As String
    Public Property ItemUPC1 As String
    Public Property ItemUPC2 As String
    Public Property ItemUPC3 As String
    Public Property ItemMfgID As Integer
    Public Property ItemMfgName As String
    Public Property ItemFoodStampsEligible As String
    Public Property ItemTaxable As String
    Public Property ItemDesc As String
    Public Property ItemVendorName As String
    Public Property ItemVendorID As Integer
    Public Property ImportVendorPartNo As String
    Public Property ImportName As String
    Public Property ImportStyle As String
    Public Property ImportSize As String
    Public Property ImportColor As String
    Public Property ImportCatCost As Decimal
    Public Property ImportPrice As Decimal
    Public Property ImportPkgQty As Decimal
    Public Property ImportPkgCost As Decimal
    Public Property ImportQty As Decimal
    Public Property ImportUPC As String
    Public Property ImportUPC1 As String
    Public Property ImportUPC2 As String
    Public Property ImportUPC3 As String
    Public Property ImportPLU As String
    Public Property ImportDeptNum As String
    Public Property ImportIngredient_ID As Integer
    Public Property ImportIngredient_TX As String
    Public Property ImportWrappedTare As Decimal
    Public Property ImportUnWrappedTare As Decimal
    Public Property ImportShelfLife As Decimal
    Public Property ImportProductLife As Decimal
    Public Property ImportLabel_Format_TX As String
    Public Property ImportProduct_Group_TX As String
    Public Property ImportCost_Discount_NR As Decimal
    Public Property ImportSugg_Price_NR As Decimal
    Public Property ImportSugg_Margin_NR As Decimal
    Public Property ImportForce_Tare As Boolean
    Public Property ImportUnit As String
    Public Property ImportUnitId As Integer
    Public Property ImportDepartmentName As String
    Public Property ImportDepartmentId As Integer
    Public Property ImportCategoryName As String
    ''' <summary>
    ''' Category and subcategory ids are typed String, unlike ImportDepartmentId and ImportUnitId,
    ''' so callers must not assume numeric ids here.
    ''' </summary>
    Public Property ImportCategoryId As String
    Public Property ImportSubCategoryName As String
    Public Property ImportSubCategoryId As String
    Public Property ImportFoodStampsEligible As String
    Public Property ImportTaxable As String
    Public Property ImportItemDesc As String
    Public Property ImportVendorName As String
    Public Property ImportVendorID As Integer
    Public Property ImportTaxCode1 As String
    Public Property ImportTaxCode2 As String
    Public Property ImportTaxCode3 As String
    Public Property ImportTaxCode4 As String
    Public Property ImportTaxCode5 As String
    Public Property ImportTaxCode6 As String

    Public Property ImportForceShelfLife As Boolean
    Public Property ImportForceProductLife As Boolean

    ''' <summary>
    ''' Both flags start False on every new instance, so an item counts as unselected and unmerged
    ''' until a caller sets them.
    ''' </summary>
    Public Property Selected As Boolean = False
    Public Property HasBeenMerged As Boolean = False

    ''' <summary>
    ''' Margin is read-only and recomputed on each read, so it follows later changes to ItemPrice or
    ''' ItemCatCost, and never looks at the Import-side prices.
    ''' </summary>
    Public ReadOnly Property Margin As Decimal
        Get
            Try
                ' Percent margin on price: with ItemPrice 10 and ItemCatCost 6, (10 - 6) / 10 *
                ' 100 gives 40, and a cost above price gives a negative result.
                Return ((ItemPrice - ItemCatCost) / ItemPrice) * 100
            Catch ex As Exception
                ' Decimal division by a zero ItemPrice throws DivideByZeroException; this catch,
                ' or any other exception here, turns it into a margin of 0.
                Return 0
            End Try
        End Get
    End Property

End Class
