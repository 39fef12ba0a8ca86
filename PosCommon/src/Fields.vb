''' <summary>
''' Column names that the query helpers filter on, so a criterion names its column once.
''' </summary>
Public Class Fields
    ''' <summary>
    ''' Each value spells its column name exactly as the constant is named. Const values are copied
    ''' into calling code when it compiles, so other assemblies pick up a changed string only after
    ''' they are rebuilt.
    ''' </summary>
    Public Const Activ_YN As String = "Activ_YN"
    Public Const Amnt_NR As String = "Amnt_NR"
    Public Const Category_ID As String = "Category_ID"
    Public Const Default_Vendor_YN As String = "Default_Vendor_YN"
    Public Const Dept_ID As String = "Dept_ID"
    Public Const Desc_TX As String = "Desc_TX"
    Public Const Item_ID As String = "Item_ID"
    Public Const Name_TX As String = "Name_TX"
    Public Const PLU_TX As String = "PLU_TX"
    Public Const PriceChange_DT As String = "PriceChange_DT"
    Public Const Store_ID As String = "Store_ID"
    Public Const Style_TX As String = "Style_TX"
    Public Const Sub_Category_ID As String = "Sub_Category_ID"
    Public Const TransmitToScale_YN As String = "TransmitToScale_YN"
    Public Const UPC_TX As String = "UPC_TX"
    ''' <summary>
    ''' Unlike the others, this name has no suffix, and its string carries none either.
    ''' </summary>
    Public Const VendorPartNo As String = "VendorPartNo"
    Public Const Vendor_ID As String = "Vendor_ID"
End Class
