''' <summary>
''' Query helper for the customer addresses.
''' Each SetWhere_ method adds at most one criterion to the inherited m_DataQuery.
''' </summary>
Public Class CustomerAddressQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' SetWhere_Address_ID_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)

        ' Null, blank, non-numeric and zero input add no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

End Class
