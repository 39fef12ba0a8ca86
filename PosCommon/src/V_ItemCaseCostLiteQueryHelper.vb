' Adds filter criteria on the columns Item_ID, Parent_Item_ID, Cost_NR, Case_Qty_NR and
' Case_Cost_NR to the query object inherited from BaseQueryHelper, reached here as DataQuery or
' m_DataQuery. Each SetWhere call adds at most one criterion, and calls accumulate on that shared
' query. Equals, GreaterThan, IsNull and IsNotNull pass column, value, type name "Decimal" and
' operator in one AddCriteria call. The IN-list methods create a criterion with NewQueryCriteria
' and set its fields afterwards. The List2 variants pass every entry through FormatNumericId and
' join the results into NamedSubQuery, while the IN_List variants hand the raw strings to
' StaticInValues.
Imports System.Globalization
Imports GalriVik

''' <summary>
''' From V_ItemCaseCostLiteQueryHelper
'''</summary>
Public Class V_ItemCaseCostLiteQueryHelper
    Inherits BaseQueryHelper
#Region "Public Methods"
    ''' <summary>
    ''' Item_ID criteria
    ''' </summary>
    ''' <param name="itemIds">values to find using in clause</param>
    Public Sub SetWhere_Item_ID_In_List2(ByVal itemIds As List(Of String))

        ' An empty list adds no criterion, so the column stays unfiltered. Passing Nothing throws
        ' on Count.
        If itemIds.Count > 0 Then

            Dim itemIDCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            itemIDCrit.colname = "Item_ID"
            itemIDCrit.op = DataqueryOps.InQuery

            ' Builds a comma-separated literal list; for example {"12", " 7.50"} becomes "12,
            ' 7.50", because Decimal keeps its scale and the leading blank is dropped by the
            ' conversion.
            Dim subQryClause As String = String.Empty
            For Each itemID As String In itemIds
                ' A separator goes before every entry except the first; this works because
                ' FormatNumericId either returns a non-empty string or throws.
                If subQryClause <> String.Empty Then
                    subQryClause &= ", "
                End If
                ' An invalid entry throws out of the loop, so NamedSubQuery and the condition
                ' below are never set on the criterion already created.
                subQryClause &= FormatNumericId(itemID)
            Next
            itemIDCrit.NamedSubQuery = subQryClause
            ' Only the List2 variants set the And condition explicitly; the IN_List variants leave
            ' it at whatever NewQueryCriteria provides.
            itemIDCrit.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If

    End Sub
    ''' <summary>
    ''' Parent_Item_ID criteria
    ''' </summary>
    ''' <param name="itemIds">values to find using in clause</param>
    Public Sub SetWhere_Parent_Item_ID_In_List2(ByVal itemIds As List(Of String))

        ' Same steps as the Item_ID list variant, applied to Parent_Item_ID.
        If itemIds.Count > 0 Then

            Dim itemIDCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            itemIDCrit.colname = "Parent_Item_ID"
            itemIDCrit.op = DataqueryOps.InQuery

            Dim subQryClause As String = String.Empty
            For Each itemID As String In itemIds
                If subQryClause <> String.Empty Then
                    subQryClause &= ", "
                End If
                subQryClause &= FormatNumericId(itemID)
            Next
            itemIDCrit.NamedSubQuery = subQryClause
            itemIDCrit.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If

    End Sub
    ''' <summary>
    '''     Item_ID criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits, so Trim never runs on Nothing and CDbl never runs on text that
        ' is not numeric. Zero, e.g. "0" or "0.00", adds nothing, while "5" adds Item_ID = 5 as a
        ' Decimal. A value too large for Decimal passes CDbl but throws in CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    '''     Item_ID criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Unlike Equals, zero is accepted and the raw string is passed unconverted, so "0"
            ' yields Item_ID > "0" with the conversion left to the query.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Item_ID criteria
    ''' </summary>
    ''' <param name="values">values to find using in clause</param>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' The strings go in as given, without the numeric check or invariant formatting that the
        ' List2 variant applies.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Item_ID criteria
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        ' The null test needs no operand, so an empty string fills the value slot.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Item_ID criteria
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    '''     Parent_Item_ID criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        ' Same guards as the Item_ID Equals method: nonzero numeric text only.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    '''     Parent_Item_ID criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        ' Zero is allowed here and the value is passed as text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Parent_Item_ID criteria
    ''' </summary>
    ''' <param name="values">values to find using in clause</param>
    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As List(Of String))
        ' Parent_Item_ID entries are not validated or formatted.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Parent_Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Parent_Item_ID criteria
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        ' Empty string stands in for the unused operand of the null test.
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Parent_Item_ID criteria
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    '''     Cost_NR criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        ' A cost of zero can't be matched through this method, because zero fails the guard; "0"
        ' adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    '''     Cost_NR criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Accepts negative and zero costs, e.g. "-1" gives Cost_NR > "-1".
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Cost_NR criteria
    ''' </summary>
    ''' <param name="values">values to find using in clause</param>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        ' Cost strings go in unchanged, so decimal separators follow whatever the caller supplied.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Cost_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Cost_NR criteria
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        ' No operand is needed, hence the empty string.
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Cost_NR criteria
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    '''     Case_Qty_NR criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)
        ' Quantity zero is skipped like every other Equals method; "12" adds Case_Qty_NR = 12.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    '''     Case_Qty_NR criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Any numeric text passes, including fractions such as "1.5".
            m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Case_Qty_NR criteria
    ''' </summary>
    ''' <param name="values">values to find using in clause</param>
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
        ' Empty list adds nothing; entries are not checked.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Case_Qty_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Case_Qty_NR criteria
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNull()
        ' Empty string fills the operand slot the null test ignores.
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Case_Qty_NR criteria
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    '''     Case_Cost_NR criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Case_Cost_NR_Equals(ByVal value As String)
        ' Nonzero numeric text only; "3.25" becomes Decimal 3.25.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    '''     Case_Cost_NR criteria
    ''' </summary>
    ''' <param name="value">criteria value</param>
    Public Sub SetWhere_Case_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Value stays a string here, unlike Equals, which converts with CDec.
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Case_Cost_NR criteria
    ''' </summary>
    ''' <param name="values">values to find using in clause</param>
    Public Sub SetWhere_Case_Cost_NR_IN_List(ByVal values As List(Of String))
        ' Raw strings, no validation, matching the other IN_List methods.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Case_Cost_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Case_Cost_NR criteria
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IsNull()
        ' Empty string is the unused operand.
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Case_Cost_NR criteria
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IsNotNull()
        ' Last of the null tests; like the others, it adds one criterion per call.
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
    ''' <summary>
    ''' Converts with CDec under the current culture, then writes with the invariant culture, so
    ''' "1,5" read in a comma-decimal culture comes out as "1.5". Null, blank or non-numeric text
    ''' throws ArgumentException naming the callers' itemIds parameter. A numeric string beyond
    ''' Decimal range, e.g. "1" followed by 30 zeros, passes IsNumeric but makes CDec throw
    ''' OverflowException instead.
    ''' </summary>
    Private Shared Function FormatNumericId(ByVal itemID As String) As String
        If itemID Is Nothing OrElse String.IsNullOrEmpty(itemID.Trim()) OrElse Not IsNumeric(itemID) Then
            Throw New ArgumentException("Item ID values must be numeric.", "itemIds")
        End If
        Return CDec(itemID).ToString(CultureInfo.InvariantCulture)
    End Function
End Class
