Imports GalriVik

Public Class V_ItemLastSoldQueryHelper
    Inherits BaseQueryHelper


#Region "     Setwhere Functions    "

    ' NOTE:  The correct way to do an "IN List" operator using multiple values
    '       is to do the following call to DataQueryCriteria.StaticInValues().
    '       The other call SetWhere_Item_ID_IN_List2() is left over and does not use multiple
    '       DataQueryCriteria objects, it only generates a SubQuery string with OR
    '       logic.  This is correct when using the column when putting a URLParam such as
    '       "?item_id|in=|1234|4321|9999", and DOES work correctly for querylist.aspx
    '       HOWEVER, it is incorrect, and does not work for list export.aspx
    '       so to be clear, this subquery methodod WRONG>>>>>>>>>>>>>> for the DataQuery in export.
    '       but it works correctly right now for querylist.aspx BUT should actually
    '       be using the exact same logic as here (so after conversion this should replace
    '       the other method for querylist.aspx too, so that it isn't incorrect within export.
    '       the problem "the method not working in export" is caused by
    '       " complex string "  support not working in export however.
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As System.Collections.Generic.List(Of String))

        ' Throws if values is Nothing. An empty list adds no filter at all.
        If values.Count > 0 Then

            Dim dqueryCriteria1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            dqueryCriteria1.colname = "Item_ID"
            dqueryCriteria1.op = GalriVik.DataqueryOps.InQuery

            Dim subqStr As New Text.StringBuilder
            Dim firstval As Boolean = True

            For Each colvalue In values  ' list of id_list
                ' Values that are not numeric are dropped without notice. If none is numeric, the
                ' list is NULL, which matches no row.
                If Not IsNumeric(colvalue) Then Continue For
                ' Builds a comma-separated list with no leading separator. For example, "12", "x",
                ' "30" gives "12, 30".
                If Not firstval Then
                    subqStr.Append(", ")
                    subqStr.Append(CDec(colvalue).ToString(Globalization.CultureInfo.InvariantCulture))
                Else
                    subqStr.Append(CDec(colvalue).ToString(Globalization.CultureInfo.InvariantCulture))
                    firstval = False
                End If
            Next

            If subqStr.Length = 0 Then subqStr.Append("NULL")
            dqueryCriteria1.NamedSubQuery = subqStr.ToString

        End If

    End Sub

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Zero counts as "no filter", so this method can never match Item_ID 0. Blank or
        ' non-numeric input also adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike Equals, zero is accepted here, and the raw string is passed rather than a
            ' Decimal. So "0" yields Item_ID > 0.
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' Item_ID In (...)
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqueryCriteria1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqueryCriteria1.colname = "Item_ID"
            dqueryCriteria1.op = GalriVik.DataqueryOps.InQuery
            ' The list is handed over as is, with no numeric check or removal of blanks, unlike
            ' the List2 variant.
            dqueryCriteria1.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        ' Null checks take no operand, so an empty string fills the value slot.
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    '"? Item_ID|=|<value>"
    '"? Item_ID|>|<value>"
    '"? Item_ID|!=|<value>"
    '"? Item_ID|<|<value>"
    '"? Item_ID|has|<value>"
    '"? Item_ID|isnull|"
    '"? Item_ID|isnotnull|"
    '"? Item_ID|between|<value>|<endvalue>"
    '"? Item_ID|in|<value>|<value>|<value>"
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Same rule as Item_ID: zero, blank or non-numeric input adds no Store_ID filter.
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' Store_ID In (...)
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim dqueryCriteria1 As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqueryCriteria1.colname = "Store_ID"
            dqueryCriteria1.op = GalriVik.DataqueryOps.InQuery
            dqueryCriteria1.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    '"? Store_ID|=|<value>"
    '"? Store_ID|>|<value>"
    '"? Store_ID|!=|<value>"
    '"? Store_ID|<|<value>"
    '"? Store_ID|has|<value>"
    '"? Store_ID|isnull|"
    '"? Store_ID|isnotnull|"
    '"? Store_ID|between|<value>|<endvalue>"
    '"? Store_ID|in|<value>|<value>|<value>"
    Public Sub SetWhere_Last_Sale_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Last_Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults to truncation, so dates match by day rather than by exact time.
        SetWhere_Last_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ' default to True for "TruncDateField" argument, makes this work like
    ' the date filter selection list on list page columns.
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Without a start date nothing is added, even if the end date is valid.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A blank, Nothing or invalid end date fails IsDate and falls through to the
            ' single-day match below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqueryCriteria1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria

                dqueryCriteria1.colname = "Last_Sale_DT"
                dqueryCriteria1.value = CDate(StartValue)
                dqueryCriteria1.Endvalue = CDate(EndValue)
                dqueryCriteria1.op = GalriVik.DataqueryOps.between
                dqueryCriteria1.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim dqueryCriteria2 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria

                dqueryCriteria2.colname = "Last_Sale_DT"
                dqueryCriteria2.value = CDate(StartValue)
                dqueryCriteria2.op = GalriVik.DataqueryOps._Equals
                dqueryCriteria2.TruncDate = TruncDateField
                ' Only this branch sets DataType. The between branch above leaves it unset.
                dqueryCriteria2.DataType = "DateTime"

            End If
        End If

    End Sub

    Public Sub SetWhere_Last_Sale_DT_DateTrunc(ByVal value As String)
        ' if you're using this method, just use SetWhere_Last_Sale_DT_Equals(value) instead, proper.

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Always truncates. This gives the same criteria as the range overload with no end
            ' date and TruncDateField True.
            Dim dqueryCriteria1 As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria

            dqueryCriteria1.colname = "Last_Sale_DT"
            dqueryCriteria1.value = CDate(value)
            dqueryCriteria1.op = GalriVik.DataqueryOps._Equals
            dqueryCriteria1.TruncDate = True
            dqueryCriteria1.DataType = "DateTime"

        End If

    End Sub

    Public Sub SetWhere_Last_Sale_DT_GreaterThan(ByVal value As Date)
        ' A Date parameter cannot be Nothing, so this always adds a filter, with no blank-input
        ' skip as in the string overloads.
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '"?Last_Sale_DT|=|<value>"
    '"?Last_Sale_DT|>|<value>"
    '"?Last_Sale_DT|!=|<value>"
    '"?Last_Sale_DT|<|<value>"
    '"?Last_Sale_DT|isnull|"
    '"?Last_Sale_DT|isnotnull|"
    '"?Last_Sale_DT|between|<value>|<endvalue>"
    '"?Last_Sale_DT|on|<value>"  NOTE: same meaning as "truncdate" on a DateTime type column
    '"?Last_Sale_DT|notin|<value>" 
    '"?Last_Sale_DT|has|<value>" 
    '"?Last_Sale_DT|datetrunceq|<value>" 
    '"?Last_Sale_DT|datetruncin|<value>|<value>|<value>" 

#End Region

End Class
