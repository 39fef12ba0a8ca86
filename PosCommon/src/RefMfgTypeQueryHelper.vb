''' <summary>
''' Query helper for the manufacturer types.
''' Each SetWhere_ method adds at most one criterion to the inherited m_DataQuery.
''' </summary>
Public Class RefMfgTypeQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' SetWhere_Mod_DT_GreaterThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' A Date cannot be blank, so every call adds a criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

End Class
