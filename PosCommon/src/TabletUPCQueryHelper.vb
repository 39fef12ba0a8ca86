''' <summary>
''' Query helper for the tablet barcode records.
''' Each SetWhere_ method adds at most one criterion to the inherited m_DataQuery.
''' </summary>
Public Class TabletUPCQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' SetWhere_Activ_YN_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' Null or blank text adds no criterion; other text is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Mod_DT_GreaterThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' A Date cannot be blank, so every call adds a criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

End Class
