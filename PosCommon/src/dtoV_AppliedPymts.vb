''' <summary>
''' Holds one applied-payment row as plain auto-properties with no logic. The Serializable attribute
''' lets a binary formatter copy the whole object, which works because every property type here is
''' itself serializable. Each Nullable property reports HasValue False until something assigns it.
''' </summary>
<Serializable()> _
Public Class dtoV_AppliedPymts

    Public Property DtoGUID As System.Guid

    Public Property IsInserted As Boolean

    Public Property HasChanges As Boolean

    Public Property IsDeleted As Boolean

    Public Property Sale_ID() As System.Nullable(Of Decimal)

    Public Property Unit_Price_NR() As System.Nullable(Of Decimal)

    Public Property Ref_Sale_Dtl_CD() As String

    Public Property Creat_BY() As String

    Public Property Creat_DT() As System.Nullable(Of Date)

    Public Property Mod_By() As String

    Public Property Mod_Dt() As System.Nullable(Of Date)

    Public Property Activ_YN() As String

    Public Property Store_ID() As System.Nullable(Of Decimal)

    Public Property Ext_Price_NR() As System.Nullable(Of Decimal)

    Public Property Trans_DT() As System.Nullable(Of Date)

    Public Property Cust_ID() As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Kept apart from Mod_Dt. Nothing here copies one into the other, so whatever fills the object
    ''' sets both.
    ''' </summary>
    Public Property OriginalMod_Dt() As System.Nullable(Of Date)

End Class
