Option Strict Off
Option Explicit On

Imports GalriVik

''' <summary>
''' Query runtime helper class for model InventoryCountDtl. This class is used to simplify the process of modifying the content of the Data Query for more powerful and complex searches.
''' </summary>
''' <remarks>
''' </remarks>
Public Class InventoryCountDtlQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' This method can be used to append criteria to the current Where clause.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_Count_CLOSE()
        ' Takes no input and does no guard, so each call builds a fresh In criterion on
        ' Inventory_Count_ID against the named subquery below.
        Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        dqc.colname = "Inventory_Count_ID"
        dqc.op = GalriVik.DataqueryOps.InQuery
        ' The subquery is literal SQL. The Inventory_Count table, its Ref_Count_Sts_CD column and
        ' the 'CLOSED' literal must match the database exactly, because nothing here checks them.
        dqc.NamedSubQuery = "Select Inventory_Count_ID from Inventory_Count where Ref_Count_Sts_CD = 'CLOSED'"
    End Sub

    ''' <summary>
    ''' This method can be used to append criteria to the current Where clause.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))

        ' values is not checked for Nothing, so a Nothing list throws on Count. Pass an empty list
        ' to mean "no filter".
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Item_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            ' Items stay as strings even though Item_ID is numeric. No item is checked with
            ' IsNumeric here, unlike the single-value Equals.
            dqc.StaticInValues = values
        End If
    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_Equals(ByVal value As String)

        ' Zero counts as "no filter". "0", "0.0" and whitespace-only input add nothing, so an ID
        ' of zero cannot be matched this way. A negative value such as "-5" passes and is matched.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' A string such as "99999999999999999999999999999999" passes IsNumeric and CDbl, but
            ' CDec raises an OverflowException because it is outside the Decimal range. Callers
            ' must keep ID input within that range.
            Call m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike the Equals method, so "0" filters to IDs above zero.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            ' The original string is passed with the "Decimal" type tag. It is not converted with
            ' CDec as in the Equals method, so overflow handling is left to AddCriteria.
            Call m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count. An empty list adds no In criterion, so an empty
        ' selection means "no filter", not "match nothing".
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Inventory_Count_Dtl_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            ' The items are ID strings. No item is validated or converted before being used as In
            ' values.
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IsNull()

        ' IsNull takes no comparison operand, so String.Empty only fills the value argument. The
        ' call is made with no guard on every invocation.
        Call m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IsNotNull()

        ' Counterpart of IsNull. Calling both on one query asks for a column that is null and not
        ' null at once.
        Call m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_ID_Equals(ByVal value As String)

        ' Zero and whitespace-only input are skipped, so a zero Inventory_Count_ID is never
        ' matched through this method.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Values beyond the Decimal range pass CDbl and then fail here with an
            ' OverflowException.
            Call m_DataQuery.AddCriteria("Inventory_Count_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_ID_GreaterThan(ByVal value As String)

        ' Zero passes this guard, so "0" yields a "greater than zero" filter.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Inventory_Count_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_ID_IN_List(ByVal values As List(Of String))

        ' Guard on Count only. A Nothing list throws instead of being skipped.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Inventory_Count_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_ID_IsNull()

        ' No operand applies to IsNull. The call always goes through.
        Call m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Inventory_Count_ID_IsNotNull()

        Call m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' The same zero-means-unset rule applies to Item_ID. "0" adds no criterion.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' CDec after CDbl: a value that fits Double but not Decimal throws here.
            Call m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        ' Unlike Equals, zero is allowed, and the raw string is sent with the Decimal tag.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        ' Same In-list rule as SetWhere_Item_ID_IN_List2. An empty list means no filter, and a
        ' Nothing list throws.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Item_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            ' Item strings are not checked for being numeric, although the column is typed Decimal
            ' elsewhere in this class.
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNull()

        Call m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNotNull()

        Call m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)

        ' A quantity of zero cannot be searched for with this method, because 0 is read as "no
        ' filter". Use the In list or GreaterThan instead.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Fractional quantities such as "2.5" keep their fraction through CDec.
            Call m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)

        ' "0" is accepted and gives quantities above zero. Negative input such as "-1" is also
        ' accepted.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))

        ' Quantities are passed as the caller's strings. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Qty_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_NR_IsNull()

        ' Matches missing quantities, which is distinct from a quantity of zero.
        Call m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_NR_IsNotNull()

        Call m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)

        ' A zero cost is treated as unset and cannot be matched exactly here.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Cost text is parsed by CDec with the current culture, so the decimal separator
            ' depends on machine settings.
            Call m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)

        ' Zero passes, giving "cost above zero".
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count. Strings are not checked for being numeric.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Cost_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Cost_NR_IsNull()

        ' No operand. A missing cost is distinct from a zero cost.
        Call m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Cost_NR_IsNotNull()

        Call m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)

        ' Location_ID "0" is treated as no filter.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Out-of-range numeric text throws OverflowException at CDec.
            Call m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)

        ' Zero passes this guard.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))

        ' An empty list adds no filter. A Nothing list throws.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Location_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Location_ID_IsNull()

        ' Always called, with no input guard.
        Call m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Location_ID_IsNotNull()

        Call m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        ' Sets no TruncDate flag, unlike the DateTrunc variant. Input that IsDate rejects adds
        ' nothing instead of throwing.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Call m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' Shorthand for the three-argument overload with date truncation switched on.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to turn off the Date Truncation part of the criteria.
    '''<example>SetWhere_Creat_DT_Range("09/01/2019", "09/04/2019")</example>
    '''<example>SetWhere_Creat_DT_Range("09/01/2019", "09/04/2019", True)</example>
    '''<example>SetWhere_Creat_DT_Range("09/01/2019", "09/04/2019", False)</example>
    '''</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Both values are needed for a range, but only StartValue is required. With no start the
        ' end date is ignored and nothing is added.
        If StartValue IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' EndValue is only tested with IsDate, so a Nothing, blank or unparsable end date does
            ' not fail. It drops to the single-date branch below instead of a Between.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Creat_DT"
                ' IsDate and CDate both parse with the current culture, so a string like "01/02/…"
                ' can land on different days on differently configured machines.
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Fallback when only the start parses. The range collapses to an equality on
                ' StartValue, still honouring TruncDateField.
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Creat_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        ' Same criterion as the single-date branch of the range method, but with TruncDate fixed
        ' to True.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Creat_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            ' Fixed to True here. Use the range overload with False to compare the full timestamp.
            dqc.TruncDate = True
            dqc.DataType = "DateTime"


        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        ' Takes a Date, not a String, so no parsing or culture rules apply. There is no guard, so
        ' even a default Date value produces a criterion.
        Call m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        ' Pairs with the GreaterThan method to form an open-ended window. Neither sets TruncDate.
        Call m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNull()

        Call m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()

        Call m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Whitespace-only names add nothing. The name is compared untrimmed and without the
        ' ignore-case flag.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The True flag is the same ignore-case flag the EqualsNoCase method marks, so
            ' Contains matching ignores case.
            Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Prefix match, also passing the ignore-case flag.
            Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Suffix match. Trailing spaces in the input become part of the suffix.
            Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Identical to the exact match except for the ignore-case flag.
            Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        ' The value is tested with Trim, but the untrimmed value is what gets compared, so
        ' surrounding spaces take part in the match.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' QueryOption codes are "C", "E", "SW", "EW" and "ENC". Any other code adds nothing at
            ' all. A Nothing QueryOption equals String.Empty under VB string comparison and so
            ' gives an exact match.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                ' Exact match passes no ignore-case flag, unlike the Contains, StartsWith,
                ' EndsWith and ENC branches, which all pass True.
                Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' An empty QueryOption is already taken by the exact-match branch above, so only
                ' "ENC" reaches this branch. Moving this branch above that one would make an empty
                ' option case-insensitive.
                Call m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. Names in the list are passed as given, and no case flag is set.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Creat_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNull()

        ' Matches rows with no creator recorded. Empty-string rows may differ from null rows.
        Call m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()

        Call m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' Sets no truncation flag. IsDate guards CDate, so unparsable text adds nothing.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Call m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' Defaults TruncDateField to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to turn off the Date Truncation part of the criteria.
    '''<example>SetWhere_Mod_DT_Range("09/01/2019", "09/04/2019")</example>
    '''<example>SetWhere_Mod_DT_Range("09/01/2019", "09/04/2019", True)</example>
    '''<example>SetWhere_Mod_DT_Range("09/01/2019", "09/04/2019", False)</example>
    '''</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Without a usable StartValue the EndValue is ignored entirely.
        If StartValue IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' The end date is tested but not required. A bad end falls through to the single-date
            ' branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Mod_DT"
                ' Both ends parse with the current culture.
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Single-date fallback: an equality on the start date, honouring TruncDateField.
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Mod_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' Requires a date that IsDate accepts. Anything else adds nothing.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Mod_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            ' Fixed truncation. The range overload with False gives a full timestamp comparison.
            dqc.TruncDate = True
            dqc.DataType = "DateTime"


        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' A Date parameter, so there is no parsing and no guard.
        Call m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        ' Combine with the GreaterThan method for a window. Neither truncates.
        Call m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNull()

        ' No operand is used for IsNull on a DateTime column.
        Call m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()

        Call m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        ' Compared untrimmed and case as given.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Passes the ignore-case flag.
            Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The prefix match ignores case through the True flag.
            Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The suffix match ignores case through the True flag.
            Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Only the True flag differs from SetWhere_Mod_BY_Equals.
            Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        ' Blank or Nothing values skip every QueryOption branch.
        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Unrecognised option codes fall through all branches and add nothing.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Reached only by "ENC". An empty option is caught by the exact-match branch
                ' first.
                Call m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Mod_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()

        Call m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' Any non-blank text is accepted. Nothing restricts Activ_YN input to particular letters.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Contains with the ignore-case flag, applied to this column like any text column.
            Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' An ignore-case exact match, so letter case in the input does not matter.
            Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Same option codes as the other text columns. An empty or Nothing option gives an
            ' exact match.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Reached only by "ENC", since the exact-match branch takes the empty option
                ' first.
                Call m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Activ_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNull()

        ' Matches rows with no Activ_YN value at all.
        Call m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()

        Call m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)

        ' Untrimmed, and without the ignore-case flag.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Case-insensitive substring match through the True flag.
            Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case equality.
            Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Dispatches on QueryOption. Unknown codes add no criterion.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Reachable only with "ENC".
                Call m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Style_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Style_TX_IsNotNull()

        Call m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)

        ' Whitespace-only input is skipped. Other input is used with its spaces.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The True flag makes the substring match ignore case.
            Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Exact match with the ignore-case flag.
            Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The same five option codes apply. An empty or Nothing option gives an exact match.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" arrives here.
                Call m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds no filter. A Nothing list throws.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Size_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Size_TX_IsNotNull()

        Call m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)

        ' Mfg_ID zero is read as no filter.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Overflow past the Decimal range throws here.
            Call m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)

        ' Zero is allowed here.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. Items are not converted.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Mfg_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mfg_ID_IsNull()

        ' The call is made on every invocation.
        Call m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Mfg_ID_IsNotNull()

        Call m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)

        ' Color_ID "0" adds nothing.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' CDec can throw for huge numeric text that CDbl accepted.
            Call m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted, unlike Equals.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))

        ' An empty list means no filter.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Color_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_ID_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_ID_IsNotNull()

        Call m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)

        ' Vendor names are compared untrimmed and case as given.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The ignore-case flag applies to the substring match.
            Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case variant of the exact vendor match.
            Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' An unknown option code adds no criterion.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" reaches this branch.
                Call m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Vendor_Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()

        ' Matches a missing vendor name.
        Call m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()

        Call m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)

        ' The value is sent untrimmed.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Case-insensitive through the True flag.
            Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case equality on the colour name.
            Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Option dispatch as for the other text columns.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Reached only by "ENC".
                Call m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Color_Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Color_Name_TX_IsNotNull()

        Call m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)

        ' ItemNum is matched as text, so "0012" and "12" are different values.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Substring search with the ignore-case flag.
            Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Prefix search, ignoring case.
            Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Suffix search, ignoring case.
            Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case equality.
            Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' An empty or Nothing option gives an exact match. Unknown codes add nothing.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" reaches this branch.
                Call m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))

        ' Items are kept as text, so leading zeros matter.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "ItemNum"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_ItemNum_IsNotNull()

        Call m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)

        ' Ref_Unit_CD is handled as a number here. Zero is treated as unset.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' CDec overflow is possible on very large numeric strings.
            Call m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)

        ' Zero passes this guard.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Ref_Unit_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()

        Call m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        ' Untrimmed exact match without the ignore-case flag.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Case-insensitive substring match.
            Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The ignore-case flag is set.
            Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Unknown option codes add nothing.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" arrives here.
                Call m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        ' An empty list means no filter.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNotNull()

        Call m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)

        ' No truncation flag is passed. Text that IsDate rejects adds nothing.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Call m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' Truncation is on by default.
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to turn off the Date Truncation part of the criteria.
    '''<example>SetWhere_Product_Exp_DT_Range("09/01/2019", "09/04/2019")</example>
    '''<example>SetWhere_Product_Exp_DT_Range("09/01/2019", "09/04/2019", True)</example>
    '''<example>SetWhere_Product_Exp_DT_Range("09/01/2019", "09/04/2019", False)</example>
    '''</remarks>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A start date is required. The end date alone is never used.
        If StartValue IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' A failed end-date check does not abort. It falls to the single-date equality below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Product_Exp_DT"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Equality on the start date only.
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Product_Exp_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)

        ' Same as the range fallback, with truncation forced on.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Product_Exp_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"


        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)

        ' A Date argument, so there is no culture parsing and no guard.
        Call m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)

        ' No truncation is applied.
        Call m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Product_Exp_DT_IsNull()

        ' Matches products with no expiry date recorded.
        Call m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()

        Call m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_NR_Equals(ByVal value As String)

        ' A stock level of zero cannot be matched here, because 0 is read as "no filter".
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Oversized numeric text throws at CDec.
            Call m_DataQuery.AddCriteria("Current_Inventory_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_NR_GreaterThan(ByVal value As String)

        ' "0" yields stock above zero. Negative input is also accepted.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Current_Inventory_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_NR_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. Values are passed as strings.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Current_Inventory_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_NR_IsNull()

        ' A missing stock level is distinct from zero.
        Call m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_NR_IsNotNull()

        Call m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_DT_Equals(ByVal value As String)

        ' Current-culture parsing applies, and IsDate guards the CDate.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Call m_DataQuery.AddCriteria("Current_Inventory_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' Defaults to truncation on.
        SetWhere_Current_Inventory_DT_Range(StartValue, EndValue, True)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to turn off the Date Truncation part of the criteria.
    '''<example>SetWhere_Current_Inventory_DT_Range("09/01/2019", "09/04/2019")</example>
    '''<example>SetWhere_Current_Inventory_DT_Range("09/01/2019", "09/04/2019", True)</example>
    '''<example>SetWhere_Current_Inventory_DT_Range("09/01/2019", "09/04/2019", False)</example>
    '''</remarks>
    Public Sub SetWhere_Current_Inventory_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' The end date is ignored when no start date is given.
        If StartValue IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' A bad or blank end date falls through to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Current_Inventory_DT"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.Between
                dqc.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Single-day equality fallback.
                Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Current_Inventory_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_DT_DateTrunc(ByVal value As String)

        ' Truncation forced on.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then

            Dim dqc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            dqc.colname = "Current_Inventory_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"


        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Current_Inventory_DT_GreaterThan(ByVal value As Date)

        ' No parsing takes place. Any Date value adds the criterion.
        Call m_DataQuery.AddCriteria("Current_Inventory_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks>This method must be used if you are querying a Date/Time column.
    ''' Use this method to prevent the Date Truncation part of the criteria.
    '''</remarks>
    Public Sub SetWhere_Current_Inventory_DT_LessThan(ByVal value As Date)

        ' Combine with GreaterThan for a bounded window.
        Call m_DataQuery.AddCriteria("Current_Inventory_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_DT_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("Current_Inventory_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Current_Inventory_DT_IsNotNull()

        Call m_DataQuery.AddCriteria("Current_Inventory_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)

        ' Serial text is compared untrimmed and case as given.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case substring match.
            Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case equality.
            Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The standard option codes apply. Unknown codes add nothing.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" reaches this branch.
                Call m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Serial_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Serial_TX_IsNotNull()

        Call m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_Equals(ByVal value As String)

        ' Untrimmed exact match.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case substring match.
            Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The ignore-case flag is set.
            Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Unknown codes add nothing.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" reaches this branch.
                Call m_DataQuery.AddCriteria("Diff_Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_IN_List(ByVal values As List(Of String))

        ' An empty list means no filter.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Diff_Serial_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("Diff_Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Diff_Serial_TX_IsNotNull()

        Call m_DataQuery.AddCriteria("Diff_Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)

        ' Any non-blank text is accepted as the flag value.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Case is ignored, so letter case in the input does not matter.
            Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Option dispatch as above.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" reaches this branch.
                Call m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Discontinued_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_IsNull()

        ' Matches rows with no flag set.
        Call m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Discontinued_YN_IsNotNull()

        Call m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)

        ' A zero quantity sold is treated as "no filter".
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' CDec overflow is possible.
            Call m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)

        ' Zero is allowed.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))

        ' Items are not validated.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Qty_Sold_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()

        Call m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)

        ' Ref_Item_CD is handled as text here, unlike Ref_Unit_CD.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case substring match.
            Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Ignore-case equality.
            Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True) ' ignore case

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Unknown codes add nothing.
            If QueryOption = "C" Then ' Contains
                Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Exact Match
                Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then ' StartsWith
                Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then ' EndsWith
                Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Exact Match Ignore Case
                ' Only "ENC" reaches this branch.
                Call m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws on Count.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Ref_Item_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()

        Call m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_case_qty_nr_Equals(ByVal value As String)

        ' The column name is lower case here and is passed exactly as written. Zero is treated as
        ' unset.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Oversized numeric text throws at CDec.
            Call m_DataQuery.AddCriteria("case_qty_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_case_qty_nr_GreaterThan(ByVal value As String)

        ' Zero passes this guard.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("case_qty_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_case_qty_nr_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "case_qty_nr"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_case_qty_nr_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("case_qty_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_case_qty_nr_IsNotNull()

        Call m_DataQuery.AddCriteria("case_qty_nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)

        ' Warehouse_ID "0" adds no criterion.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' CDec can overflow on huge input.
            Call m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)

        ' Zero is allowed here.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Warehouse_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()

        Call m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Order_Multiplier_NR_Equals(ByVal value As String)

        ' A multiplier of zero is read as no filter.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Fractional multipliers survive CDec.
            Call m_DataQuery.AddCriteria("Order_Multiplier_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Order_Multiplier_NR_GreaterThan(ByVal value As String)

        ' Zero and negative values pass.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Order_Multiplier_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Order_Multiplier_NR_IN_List(ByVal values As List(Of String))

        ' Items are not converted.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Order_Multiplier_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Order_Multiplier_NR_IsNull()

        ' The call is made with no guard.
        Call m_DataQuery.AddCriteria("Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Order_Multiplier_NR_IsNotNull()

        Call m_DataQuery.AddCriteria("Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Skid_Qty_Equals(ByVal value As String)

        ' A skid quantity of zero cannot be matched here.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
             AndAlso CDbl(value) <> 0 Then

            ' Oversized numeric text throws at CDec.
            Call m_DataQuery.AddCriteria("Skid_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals) ' Exact Match

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Skid_Qty_GreaterThan(ByVal value As String)

        ' "0" gives quantities above zero.
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then

            Call m_DataQuery.AddCriteria("Skid_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Skid_Qty_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list means no filter.
        If values.Count > 0 Then
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            dqc.colname = "Skid_Qty"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Skid_Qty_IsNull()

        ' Always called, with no guard.
        Call m_DataQuery.AddCriteria("Skid_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    '''<summary>
    ''' This method can be used to append criteria to the current Where clause.
    '''</summary>
    '''<remarks></remarks>
    Public Sub SetWhere_Skid_Qty_IsNotNull()

        Call m_DataQuery.AddCriteria("Skid_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub


End Class
