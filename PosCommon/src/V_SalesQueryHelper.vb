Imports GalriVik

Partial Public Class V_SalesQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Custom SetWhere Methods"
    '======================================================================
    '       This section will NOT be regnerated by the 
    '       template generator. You may place custom
    '       methods in this section
    '======================================================================
#End Region

End Class
