' Adds filter criteria on the UPC_TX column to the helper's shared m_DataQuery, one criterion per
' call, so several calls combine into one query. The text filters ignore null, empty or
' whitespace-only input, so calling them with a blank search box leaves the query unchanged. The
' null and not-null checks take no value and always add a criterion.
Option Explicit On
Option Strict On
Partial Public Class HQItemQueryHelper
    Inherits GalriVik.BaseQueryHelper


#Region "WHERE  UPC_TX "
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        ' The trim is used only for the blank check; the value is passed on untrimmed, so " 12 "
        ' is searched with its spaces.
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.contains, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' QueryOption picks the operator by code: "C" is contains, "E" or empty is equals, "SW" is
    ''' starts-with, "EW" is ends-with and "ENC" is equals with the trailing flag. Any other code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Unlike the other branches, this equals call passes no trailing True flag.
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds no IN criterion.
        If values.Count > 0 Then
            ' Builds the IN criterion from the base helper's DataQuery, setting the column,
            ' operator and static values directly instead of going through AddCriteria.
            Dim crit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "UPC_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_IsNull()
        ' String.Empty fills the value slot because a null test compares against no value.
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub
#End Region

End Class
