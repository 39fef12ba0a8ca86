' Builds filter criteria for a CostChange2 query over five columns: a location-name text column,
' the three decimal columns NewPrice, NewBasePrice and NewCost, and Parent_Item_ID. Each setter
' checks its input and, if it passes, calls AddCriteria on the shared m_DataQuery with a column
' name, a value, a type name and a DataqueryOps operator. Blank or unusable input adds nothing,
' and several setters can be called in turn on the same query. The IN_List setters work
' differently: they get a criteria object from MyBase.DataQuery.NewQueryCriteria and fill in its
' column, operator and static value list directly.
Imports System.Collections.Generic
Imports System.Linq
Imports GalriVik

Partial Public Class CostChange2QueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' A null, empty or whitespace-only value adds no criterion. Only the check uses Trim, so the
    ''' value goes to AddCriteria untrimmed and any leading or trailing spaces stay part of the
    ''' prefix.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as a plain equality but adds the trailing True argument,
    ''' which makes it the same as the ENC code of the general setter below.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: C is contains, E or empty is equals, SW is starts
    ''' with, EW is ends with, and ENC is equals with the trailing True argument. Any other code
    ''' adds nothing. VB string comparison treats Nothing as empty, so a Nothing option takes the E
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read first. An empty list sets nothing.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Instead of calling AddCriteria, this fills a criteria object with the column, the
            ' InQuery operator and the caller's list. The list is assigned as it is, and its
            ' entries are neither checked nor trimmed.
            Dim c_crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c_crit.colname = "Secondary_Item_Location_Name_Tx"
            c_crit.op = DataqueryOps.InQuery
            c_crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No caller value is involved here. String.Empty fills the value argument because the test
    ''' applies to the column alone.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Secondary_Item_Location_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_NewPrice_Equals(ByVal value As String)
        ' The value must be non-blank, pass IsNumeric and be nonzero as a Double. AndAlso stops at
        ' the first failure, so text such as "abc" never reaches CDbl. "0" or "0.00" adds no
        ' filter. For "12.50", CDbl gives 12.5, which passes, and CDec sends 12.5 as a Decimal.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("NewPrice", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_NewPrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Unlike the Equals setters, this one accepts zero and passes the original text rather
            ' than a CDec result, although the type name is still Decimal. For example, "0" adds a
            ' GreaterThan criterion with the string "0".
            m_DataQuery.AddCriteria("NewPrice", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern as the location-name column: the price strings are handed over without
    ''' conversion.
    ''' </summary>
    Public Sub SetWhere_NewPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c_crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c_crit.colname = "NewPrice"
            c_crit.op = DataqueryOps.InQuery
            c_crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_NewPrice_IsNull()
        m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_NewPrice_IsNotNull()
        m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same checks and conversion as the NewPrice equality setter, applied to NewBasePrice.
    ''' </summary>
    Public Sub SetWhere_NewBasePrice_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("NewBasePrice", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_NewBasePrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("NewBasePrice", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_NewBasePrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c_crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c_crit.colname = "NewBasePrice"
            c_crit.op = DataqueryOps.InQuery
            c_crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_NewBasePrice_IsNull()
        m_DataQuery.AddCriteria("NewBasePrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_NewBasePrice_IsNotNull()
        m_DataQuery.AddCriteria("NewBasePrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same checks and conversion as the NewPrice equality setter, applied to NewCost.
    ''' </summary>
    Public Sub SetWhere_NewCost_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("NewCost", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_NewCost_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("NewCost", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_NewCost_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c_crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c_crit.colname = "NewCost"
            c_crit.op = DataqueryOps.InQuery
            c_crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_NewCost_IsNull()
        m_DataQuery.AddCriteria("NewCost", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_NewCost_IsNotNull()
        m_DataQuery.AddCriteria("NewCost", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        ' The ID is matched as a Decimal, so "0042" passes IsNumeric and becomes 42. An ID of zero
        ' can never be filtered by equality.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Negative text such as "-5" passes IsNumeric and is passed through unchanged as a
            ' string.
            m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim c_crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c_crit.colname = "Parent_Item_ID"
            c_crit.op = DataqueryOps.InQuery
            c_crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Like the other numeric columns, this sends the Decimal type name together with an empty
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
