' Adds an IsNull or IsNotNull criterion on the Force_Shelf_Life_YN column, treated as a String, to
' m_DataQuery; neither method passes a comparison value.
Imports GalriVik

Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
    Inherits BaseQueryHelper

    Public Sub SetWhere_Force_Shelf_Life_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Force_Shelf_Life_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Shelf_Life_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
