' Builds WHERE filters for queries against the Promo table by attaching criteria to the query
' object inherited from BaseQueryHelper. A caller invokes one SetWhere method per condition before
' the query is run. Most methods check their text input first and add nothing when it is Nothing,
' blank, not numeric or not a date, so an unset search field leaves that column unfiltered. Simple
' column tests go through m_DataQuery.AddCriteria with a column name, a value, a type tag and an
' operator. Ranges, IN lists, truncated-date tests, the current-promotion test and subquery
' filters instead configure, in place, a DataQueryCriteria returned by NewQueryCriteria. Three
' methods reach other tables through named sub-selects on Price, Promo_Dtl and a Price-to-UPC
' join, each narrowed by its own child criteria.
Imports System.ServiceModel
Imports GalriVik

''' <summary>
''' Provides auto generated classes (Query Objects) for the Promo table
''' </summary>
''' <remarks>
''' For each new query a new object must be defined here
''' </remarks>
Public Class PromoQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Limits results to promotions that are not yet linked to the given item, through either an
    ''' active Price row or an active Promo_Dtl row. It builds two NOT IN criteria on Promo_ID, each
    ''' with a named sub-select plus child criteria that filter that sub-select. ItemId is not
    ''' validated, so 0 or a negative id is used as given.
    ''' </summary>
    Public Sub SetWhere_ItemID_NotIN_Promo(ByVal ItemId As Integer)

        ' Outer criterion: Promo_ID NOT IN (Select Promo_ID from Price ...). The
        ' NameSubQueryCriteria entries added below supply the WHERE conditions of the sub-select.
        Dim PromoCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        PromoCriteria.colname = "Promo_ID"
        PromoCriteria.op = DataqueryOps.NotInQuery
        PromoCriteria.NamedSubQuery = "Select Promo_ID from Price"

        ' Child criteria are constructed directly and only added to the parent's
        ' NameSubQueryCriteria list, so they narrow the Price sub-select rather than the outer
        ' Promo query. The variable is reused for each child after it has been added.
        Dim PromoSubCriteria As DataQueryCriteria
        PromoSubCriteria = New DataQueryCriteria
        PromoSubCriteria.colname = "Item_ID"
        PromoSubCriteria.op = DataqueryOps._Equals
        ' Integer ItemId is stored as the comparison value, so every child for this item compares
        ' Item_ID against the same number.
        PromoSubCriteria.value = ItemId
        PromoCriteria.NameSubQueryCriteria.Add(PromoSubCriteria)

        ' Keeps null Promo_ID values out of the sub-select. Under standard SQL, a NOT IN whose
        ' list contains a NULL is unknown for every outer row, so a single Price row for this item
        ' with no promotion would otherwise make the outer query return no promotions at all.
        PromoSubCriteria = New DataQueryCriteria
        PromoSubCriteria.colname = "Promo_ID"
        PromoSubCriteria.op = DataqueryOps.IsNotNull
        PromoCriteria.NameSubQueryCriteria.Add(PromoSubCriteria)

        ' Only active Price rows count as a link, so a promotion whose Price row for this item is
        ' inactive is not excluded by this test.
        PromoSubCriteria = New DataQueryCriteria
        PromoSubCriteria.colname = "Activ_YN"
        PromoSubCriteria.op = DataqueryOps._Equals
        PromoSubCriteria.value = "Y"
        PromoCriteria.NameSubQueryCriteria.Add(PromoSubCriteria)

        ' Second NOT IN on Promo_ID, built the same way but selecting from Promo_Dtl for the same
        ' item. It uses a separate criterion and a separate child variable, so its children attach
        ' to this sub-select and not to the Price one.
        Dim PromoCriteria1 As DataQueryCriteria = DataQuery.NewQueryCriteria
        PromoCriteria1.colname = "Promo_ID"
        PromoCriteria1.op = DataqueryOps.NotInQuery
        PromoCriteria1.NamedSubQuery = "Select Promo_ID from Promo_Dtl"

        Dim PromoSubCriteria1 As DataQueryCriteria
        PromoSubCriteria1 = New DataQueryCriteria
        ' Item_ID here is the Promo_Dtl column, matched to the same ItemId as the Price
        ' sub-select.
        PromoSubCriteria1.colname = "Item_ID"
        PromoSubCriteria1.op = DataqueryOps._Equals
        PromoSubCriteria1.value = ItemId
        PromoCriteria1.NameSubQueryCriteria.Add(PromoSubCriteria1)


        PromoSubCriteria1 = New DataQueryCriteria
        ' Same active-flag rule as the Price sub-select, applied to Promo_Dtl rows.
        PromoSubCriteria1.colname = "Activ_YN"
        PromoSubCriteria1.op = DataqueryOps._Equals
        PromoSubCriteria1.value = "Y"
        PromoCriteria1.NameSubQueryCriteria.Add(PromoSubCriteria1)

    End Sub
    ''' <summary>
    ''' Finds promotions priced on an item that carries the given UPC text. The criterion reads
    ''' PROMO_ID IN (price joined to upc, filtered below). Nothing or whitespace-only input adds no
    ''' filter. The text is compared untrimmed, as received, so ' 123' and '123' are different keys.
    ''' </summary>
    Public Sub SetWhere_Sku_Equals(ByVal value As String)
        ' AndAlso stops at the Nothing test, so Trim is never called on a null reference.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Dim PromoCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            PromoCriteria.colname = "PROMO_ID"
            PromoCriteria.op = DataqueryOps.InQuery
            ' The join links UPC rows to Price rows by item_id, so a UPC_TX match picks out the
            ' promo_id values that feed the IN list.
            PromoCriteria.NamedSubQuery = "Select promo_id from price inner join upc on price.item_id = upc.item_id"

            Dim PromoSubCriteria As DataQueryCriteria
            PromoSubCriteria = New DataQueryCriteria
            ' UPC_TX is left unqualified while the active flags below are qualified; the shown
            ' code only needs qualification where both joined tables carry a column of the same
            ' name.
            PromoSubCriteria.colname = "UPC_TX"
            PromoSubCriteria.value = value
            PromoSubCriteria.op = DataqueryOps._Equals
            PromoCriteria.NameSubQueryCriteria.Add(PromoSubCriteria)

            PromoSubCriteria = New DataQueryCriteria
            ' Table-qualified because both joined tables carry an ACTIV_YN column, and an
            ' unqualified name would be ambiguous inside the join.
            PromoSubCriteria.colname = "UPC.ACTIV_YN"
            PromoSubCriteria.value = "Y"
            PromoSubCriteria.op = DataqueryOps._Equals
            PromoCriteria.NameSubQueryCriteria.Add(PromoSubCriteria)

            PromoSubCriteria = New DataQueryCriteria
            ' Requires the Price row to be active as well. A UPC that is active but sits on an
            ' inactive price therefore contributes no promo_id.
            PromoSubCriteria.colname = "PRICE.ACTIV_YN"
            PromoSubCriteria.value = "Y"
            PromoSubCriteria.op = DataqueryOps._Equals
            PromoCriteria.NameSubQueryCriteria.Add(PromoSubCriteria)


        End If
    End Sub

    ''' <summary>
    ''' Describes a promotion that is still in effect: End_DT is empty or not yet passed, and
    ''' PROMO_TYPE is anything but REGPRICE. Three criteria are taken from NewQueryCriteria and
    ''' configured in place. StartParen on the first and EndParen on the second bracket the two
    ''' End_DT tests, which keeps them grouped apart from the type test. No start-date condition is
    ''' built here.
    ''' </summary>
    Public Sub SetWhere_CurrentPromotion()
        ' Opens the bracket and carries the Or condition, so a null End_DT by itself is enough to
        ' satisfy the group. It must be created before the closing criterion so the parentheses
        ' come out in the right order.
        Dim startCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        startCriteria.colname = "End_DT"
        startCriteria.op = DataqueryOps.ISNULL
        startCriteria.StartParen = True
        startCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

        ' Closes the bracket. Its value is the only one in the group, because the IS NULL test on
        ' the first criterion takes no operand.
        Dim endCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        endCriteria.colname = "End_DT"
        endCriteria.op = DataqueryOps.GreaterThanOrEqualTo
        endCriteria.EndParen = True
        ' Now is read once, when this method runs, and includes the time of day. A query built
        ' here and run later still compares against that earlier moment.
        endCriteria.value = Now

        ' Under SQL three-valued logic, NotEqual also leaves out rows whose PROMO_TYPE is null,
        ' not only rows equal to REGPRICE.
        Dim promoTypeCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        promoTypeCriteria.colname = "PROMO_TYPE"
        promoTypeCriteria.op = DataqueryOps.NotEqual
        promoTypeCriteria.value = "REGPRICE"

    End Sub
    ''' <summary>
    ''' Adds Promo_ID = value as a Decimal. IsNumeric is tested before value &lt;&gt; 0, so the
    ''' late-bound string-to-number conversion in that comparison cannot fail. A zero means 'not
    ''' chosen': '0' or '0.00' adds nothing. For example, '42' passes every test and is added as
    ''' CDec 42, while 'abc' fails IsNumeric and is ignored.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds Promo_ID &gt; value. Unlike the Equals form, it accepts zero and passes the original
    ''' string, tagged Decimal, not a CDec result. For example, '0' gives Promo_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Sets up an IN criterion on Promo_ID from a fixed list of strings. Count is read directly, so
    ''' the list must not be Nothing. An empty list configures nothing. The entries are not checked
    ''' with IsNumeric here.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_ID"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the promotion name with no fifth argument. EqualsNoCase differs from this
    ''' only by passing True, so that flag is the sole difference between the two.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on the name. Every CONTAINS, STARTSWITH and ENDSWITH call in this class
    ''' passes True as the fifth AddCriteria argument, the same flag EqualsNoCase uses.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on the name, with the same True flag as Contains. The value is not trimmed, so
    ''' a trailing space in the input becomes part of the prefix.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on the name. As with the prefix form, surrounding spaces in the input are kept
    ''' in the pattern.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on the name with the True flag. Use this instead of Equals when the fifth-argument
    ''' behaviour is wanted for an exact match.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: 'C' for contains, 'E' or empty for exact, 'SW' for
    ''' starts-with, 'EW' for ends-with, and 'ENC' for equality with the True flag. With the default
    ''' binary comparison, codes are case-sensitive, so 'c' or any unknown code adds nothing. A
    ''' Nothing QueryOption compares equal to String.Empty in Visual Basic and takes the exact
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same list rules as the Promo_ID form. Names are passed as received, with no trimming or case
    ''' change in this method.
    ''' </summary>
    Public Sub SetWhere_Promo_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_Name_TX"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Store filter with the same zero rule as Promo_ID. For example, '3' filters on Store_ID = 3,
    ''' while '0' or '' leaves stores unfiltered.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts '0', so '0' keeps every row whose Store_ID is above zero. The string is passed
    ''' unconverted, tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Store_ID IN list. An empty list adds nothing, and a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Store_ID"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact DateTime equality against the CDate result. CDate of a date-only string yields that
    ''' day at midnight, and that full value, midnight included, is what gets compared. For a
    ''' day-level test, the DateTrunc variant sets TruncDate instead.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Convenience overload that passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue must be non-blank. If both values parse as dates, it sets BETWEEN with value =
    ''' start and Endvalue = end. If only the start parses (end blank, Nothing or not a date), it
    ''' falls back to equality on the start. If the start does not parse, nothing is configured. The
    ''' two dates are not reordered, so a start later than the end is used as given.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so EndValue needs no separate null check. The Trim
            ' test above applies only to StartValue.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeCriteria.colname = "Start_DT"
                rangeCriteria.value = CDate(StartValue)
                rangeCriteria.Endvalue = CDate(EndValue)
                rangeCriteria.op = DataqueryOps.BETWEEN
                ' The caller's flag is copied onto the criterion. Through the two-argument
                ' overload it is always True.
                rangeCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim dateCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dateCriteria.colname = "Start_DT"
                dateCriteria.value = CDate(StartValue)
                dateCriteria.op = DataqueryOps._Equals
                dateCriteria.TruncDate = TruncDateField
                ' The equality branch tags the criterion as DateTime explicitly, as AddCriteria
                ' calls do through their type argument.
                dateCriteria.DataType = "DateTime"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Start_DT with TruncDate forced to True. This matches the fallback branch of the
    ''' range method called with True. Invalid or blank text configures nothing.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim truncCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            truncCriteria.colname = "Start_DT"
            truncCriteria.value = CDate(value)
            truncCriteria.op = DataqueryOps._Equals
            truncCriteria.TruncDate = True
            truncCriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime instead of text, so there is no validation or skip path. The value, time
    ''' included, goes straight to AddCriteria as a strict greater-than.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on Start_DT. This class offers no or-equal form for this column; the
    ''' inclusive option is the BETWEEN range.
    ''' </summary>
    Public Sub SetWhere_Start_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' End_DT equality using the CDate result. A null End_DT never equals a value, so promotions
    ''' without an end date, which SetWhere_CurrentPromotion counts as open, are not matched here.
    ''' </summary>
    Public Sub SetWhere_End_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument End_DT range, always passing True for truncation.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_End_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three-way choice as the Start_DT range: BETWEEN when both values parse, equality on the
    ''' start when only it parses, and nothing when the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Here StartValue and EndValue bound the End_DT column itself, not the promotion's
            ' start.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeCriteria.colname = "End_DT"
                rangeCriteria.value = CDate(StartValue)
                rangeCriteria.Endvalue = CDate(EndValue)
                rangeCriteria.op = DataqueryOps.BETWEEN
                rangeCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dateCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dateCriteria.colname = "End_DT"
                dateCriteria.value = CDate(StartValue)
                dateCriteria.op = DataqueryOps._Equals
                dateCriteria.TruncDate = TruncDateField
                dateCriteria.DataType = "DateTime"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Day-level End_DT test: TruncDate is always True, and DataType is tagged DateTime.
    ''' </summary>
    Public Sub SetWhere_End_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim truncCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            truncCriteria.colname = "End_DT"
            truncCriteria.value = CDate(value)
            truncCriteria.op = DataqueryOps._Equals
            truncCriteria.TruncDate = True
            truncCriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on End_DT. Unlike SetWhere_CurrentPromotion, which uses &gt;= Now, this
    ''' excludes a row equal to value, and it does not admit null end dates.
    ''' </summary>
    Public Sub SetWhere_End_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on End_DT. Rows with a null End_DT fail any comparison under SQL rules.
    ''' </summary>
    Public Sub SetWhere_End_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Exact match on the type. For example, 'REGPRICE' selects the rows that
    ''' SetWhere_CurrentPromotion excludes by type.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring test on Promo_Type, with the True flag used by all pattern operators here.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_Type_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_Type_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Promo_Type with the True flag. The plain Equals above omits it.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the name dispatcher: C, E or empty, SW, EW, ENC. Any other code,
    ''' including lower case, adds no Promo_Type filter.
    ''' </summary>
    Public Sub SetWhere_Promo_Type(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Type", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Promo_Type IN list. For example, a list holding two type codes configures one criterion with
    ''' both values.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_Type"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Creation-date equality on the full converted DateTime. A date-only string compares at
    ''' midnight.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Overload that truncates by default: it passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Creat_DT range with the same rules as the other date ranges. The start is required, a valid
    ''' end turns the test into BETWEEN, and no valid end means equality on the start.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must pass IsDate before either CDate runs, so the conversions here
            ' cannot throw.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeCriteria.colname = "Creat_DT"
                rangeCriteria.value = CDate(StartValue)
                rangeCriteria.Endvalue = CDate(EndValue)
                rangeCriteria.op = DataqueryOps.BETWEEN
                rangeCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim dateCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dateCriteria.colname = "Creat_DT"
                dateCriteria.value = CDate(StartValue)
                dateCriteria.op = DataqueryOps._Equals
                dateCriteria.TruncDate = TruncDateField
                dateCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creation-day test with TruncDate forced to True, for input known to be a date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim truncCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            truncCriteria.colname = "Creat_DT"
            truncCriteria.value = CDate(value)
            truncCriteria.op = DataqueryOps._Equals
            truncCriteria.TruncDate = True
            truncCriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on the creation time. The DateTime argument bypasses all string checks.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on the creation time, with no input checks.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Exact match on the creator value, compared as received. Whitespace-only input is skipped,
    ''' but leading or trailing spaces in real input are kept.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring search on Creat_BY, passing the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_BY with the True flag, as distinct from the plain Equals above.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Creat_BY using the same codes. An unrecognised code silently adds nothing, so
    ''' a typo in the caller's code removes the filter instead of failing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creat_BY IN list. The list must exist, and an empty one is a no-op.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Creat_BY"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Modification-date equality on the converted value, time included.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Default-truncating overload for the Mod_DT range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mod_DT range follows the same branch order: blank start means nothing, two valid dates mean
    ''' BETWEEN, and a valid start alone means equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeCriteria.colname = "Mod_DT"
                rangeCriteria.value = CDate(StartValue)
                rangeCriteria.Endvalue = CDate(EndValue)
                rangeCriteria.op = DataqueryOps.BETWEEN
                rangeCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim dateCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dateCriteria.colname = "Mod_DT"
                dateCriteria.value = CDate(StartValue)
                dateCriteria.op = DataqueryOps._Equals
                dateCriteria.TruncDate = TruncDateField
                dateCriteria.DataType = "DateTime"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Day-level Mod_DT equality with TruncDate set to True. Invalid text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim truncCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            truncCriteria.colname = "Mod_DT"
            truncCriteria.value = CDate(value)
            truncCriteria.op = DataqueryOps._Equals
            truncCriteria.TruncDate = True
            truncCriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on Mod_DT. Rows never modified, with a null Mod_DT, do not match.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on Mod_DT, likewise never matching a null value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Exact match on the modifier value, without the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring test on Mod_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY dispatcher. It has the same mapping as the other text columns, and empty or Nothing
    ''' codes mean plain equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY IN list built from the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Mod_BY"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The active flag is filtered as a plain string. The sub-selects in this class treat 'Y' as
    ''' active, so 'Y' here selects active promotions.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Activ_YN with the True flag. Plain Equals passes no flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN dispatcher with the standard codes. For example, ('Y', 'E') adds Activ_YN = 'Y',
    ''' while ('Y', 'X') adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN IN list. For example, a list holding 'Y' and 'N' matches either value but not a
    ''' null flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Activ_YN"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Regular-price equality as a Decimal. Zero cannot be searched for here, because value
    ''' &lt;&gt; 0 drops it: '0.00' adds nothing, while '1.99' becomes CDec 1.99. The IsNull methods
    ''' below cover missing prices.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' '0' is accepted, so this finds every regular price above zero. The text goes through
    ''' unconverted, tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Regular-price IN list. Its entries skip the IsNumeric check applied to single values.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Reg_Price_NR"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Promotional-price equality, with the same zero rule: an entered '0' leaves the column
    ''' unfiltered.
    ''' </summary>
    Public Sub SetWhere_Promo_Price_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Promo_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Promotional price greater than value. Zero is a valid lower bound here.
    ''' </summary>
    Public Sub SetWhere_Promo_Price_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Promo_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Promo_Price_NR from caller-supplied strings.
    ''' </summary>
    Public Sub SetWhere_Promo_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_Price_NR"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Mix-and-match price equality. As with the other numeric columns, only non-zero numeric text
    ''' is applied.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("MixMatchPrice_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on MixMatchPrice_NR, accepting zero.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("MixMatchPrice_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' MixMatchPrice_NR IN list. A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "MixMatchPrice_NR"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Quantity is compared as a Decimal, so '2.5' passes IsNumeric and is applied as 2.5. '0' is
    ''' dropped.
    ''' </summary>
    Public Sub SetWhere_Promo_Qty_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Promo_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Quantity greater than value. For example, '1' keeps rows whose Promo_Qty_NR is above one.
    ''' </summary>
    Public Sub SetWhere_Promo_Qty_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Promo_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Promo_Qty_NR IN list.
    ''' </summary>
    Public Sub SetWhere_Promo_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_Qty_NR"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Split-price equality, with zero and non-numeric input ignored.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Promo_Split_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Split price greater than value, with zero accepted.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Promo_Split_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN list on Promo_Split_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_Split_Price_NR"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact tier-type match as a string, without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Tier-type substring search, passing True.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_Tier_Type_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_Tier_Type_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Tier-type equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Tier-type dispatcher. Codes must match exactly, with 'SW' and 'EW' in upper case.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_Tier_Type", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Promo_Tier_Type IN list.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_Tier_Type"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the price-change type.
    ''' </summary>
    Public Sub SetWhere_Promo_PriceChange_Type_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring search on Promo_PriceChange_Type, passing True.
    ''' </summary>
    Public Sub SetWhere_Promo_PriceChange_Type_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_PriceChange_Type_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_PriceChange_Type_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_PriceChange_Type_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Price-change-type dispatcher with the shared code table. A blank value adds nothing,
    ''' whatever the code.
    ''' </summary>
    Public Sub SetWhere_Promo_PriceChange_Type(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_PriceChange_Type", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Promo_PriceChange_Type.
    ''' </summary>
    Public Sub SetWhere_Promo_PriceChange_Type_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_PriceChange_Type"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Flag column compared as a string. Whitespace-only input is skipped, so this cannot search
    ''' for a blank flag; the IsNull form covers a missing one.
    ''' </summary>
    Public Sub SetWhere_Prompt_Before_Add_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Prompt_Before_Add_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_Before_Add_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_Before_Add_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality on Prompt_Before_Add_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Prompt_Before_Add_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Prompt_Before_Add_YN. The value check runs before the code is read, so a
    ''' blank value ignores the code.
    ''' </summary>
    Public Sub SetWhere_Prompt_Before_Add_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_Before_Add_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Prompt_Before_Add_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_Before_Add_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Prompt_Before_Add_YN"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the auto-add flag, for example 'Y'.
    ''' </summary>
    Public Sub SetWhere_Auto_Add_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Auto_Add_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Add_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Add_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Auto_Add_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Auto_Add_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Auto_Add_YN dispatcher. 'E' and empty give plain equality, and 'ENC' gives equality with the
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Auto_Add_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Add_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Auto_Add_YN.
    ''' </summary>
    Public Sub SetWhere_Auto_Add_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Auto_Add_YN"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the combination flag.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Combination_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Combination_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Combination_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Combination_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Combination_YN dispatcher with the standard codes.
    ''' </summary>
    Public Sub SetWhere_Combination_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Combination_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Combination_YN IN list.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Combination_YN"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the mix-and-match reference code, compared as text without conversion, so
    ''' '007' and '7' differ.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring search on Ref_Mix_Match_CD with the True flag. For example, '12' also matches
    ''' '123'.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Mix_Match_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Mix_Match_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Mix_Match_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Mix_Match_CD dispatcher. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Mix_Match_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ref_Mix_Match_CD IN list. Entries are strings, with the same text-matching rules.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Ref_Mix_Match_CD"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the auto-remove flag.
    ''' </summary>
    Public Sub SetWhere_Auto_Remove_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Auto_Remove_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Remove_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Remove_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Auto_Remove_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Auto_Remove_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Auto_Remove_YN dispatcher using the shared mapping.
    ''' </summary>
    Public Sub SetWhere_Auto_Remove_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Remove_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Auto_Remove_YN IN list.
    ''' </summary>
    Public Sub SetWhere_Auto_Remove_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Auto_Remove_YN"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the on-hold flag.
    ''' </summary>
    Public Sub SetWhere_Promo_On_Hold_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Promo_On_Hold_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_On_Hold_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Promo_On_Hold_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Promo_On_Hold_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Promo_On_Hold_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Promo_On_Hold_YN. For example, ('N', '') adds a plain equality on 'N'.
    ''' </summary>
    Public Sub SetWhere_Promo_On_Hold_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Promo_On_Hold_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Promo_On_Hold_YN IN list.
    ''' </summary>
    Public Sub SetWhere_Promo_On_Hold_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Promo_On_Hold_YN"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Exact match on the whole Price_Groups text, not on a single group within it.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring search on Price_Groups. For example, 'A' also matches 'AB', so a short value can
    ''' select more rows than intended.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Price_Groups_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Price_Groups_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Price_Groups equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Price_Groups dispatcher with the standard codes.
    ''' </summary>
    Public Sub SetWhere_Price_Groups(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Price_Groups", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Price_Groups IN list. Each entry must equal the whole stored text.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim statecriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            statecriteria.colname = "Price_Groups"
            statecriteria.op = DataqueryOps.InQuery
            statecriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null tests take no operand, so String.Empty fills the value slot, and only the type tag and
    ''' operator change between columns. These run without any input check. This is the only way
    ''' here to find a missing Promo_ID, since the Equals form ignores blank input.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Non-null Promo_ID test, typed Decimal like the other Promo_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNotNull()
        m_DataQuery.AddCriteria("Promo_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Promo_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Store_ID null test, for rows not tied to a store.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Start_DT null test, typed DateTime.
    ''' </summary>
    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' A null End_DT is the case that SetWhere_CurrentPromotion counts as still running; this
    ''' selects only those rows.
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Requires an end date. Unlike SetWhere_CurrentPromotion, this does not compare it with the
    ''' current time.
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Promo_Type null test. These rows are also excluded by the NotEqual test in
    ''' SetWhere_CurrentPromotion.
    ''' </summary>
    Public Sub SetWhere_Promo_Type_IsNull()
        m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_Type_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Type", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Creat_DT null test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Creat_BY null test. An empty string stored in the column is not null and does not match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mod_DT null test, for rows with no recorded modification.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mod_BY null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN null test. A null flag fails both the 'Y' sub-select filters and any equality on
    ''' Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Null test on the regular price, the counterpart of the Equals form, which cannot search for
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Promotional-price null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Promo_Price_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' MixMatchPrice_NR null test.
    ''' </summary>
    Public Sub SetWhere_MixMatchPrice_NR_IsNull()
        m_DataQuery.AddCriteria("MixMatchPrice_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_MixMatchPrice_NR_IsNotNull()
        m_DataQuery.AddCriteria("MixMatchPrice_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Promo_Qty_NR null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Promo_Qty_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Promo_Split_Price_NR null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Split_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Promo_Split_Price_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_Split_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Split_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Promo_Tier_Type null test.
    ''' </summary>
    Public Sub SetWhere_Promo_Tier_Type_IsNull()
        m_DataQuery.AddCriteria("Promo_Tier_Type", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_Tier_Type_IsNotNull()
        m_DataQuery.AddCriteria("Promo_Tier_Type", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Promo_PriceChange_Type null test.
    ''' </summary>
    Public Sub SetWhere_Promo_PriceChange_Type_IsNull()
        m_DataQuery.AddCriteria("Promo_PriceChange_Type", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_PriceChange_Type_IsNotNull()
        m_DataQuery.AddCriteria("Promo_PriceChange_Type", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Prompt_Before_Add_YN null test. A blank flag cannot be searched for through the Equals form.
    ''' </summary>
    Public Sub SetWhere_Prompt_Before_Add_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_Before_Add_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Prompt_Before_Add_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_Before_Add_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Auto_Add_YN null test.
    ''' </summary>
    Public Sub SetWhere_Auto_Add_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Add_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Auto_Add_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Add_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Combination_YN null test.
    ''' </summary>
    Public Sub SetWhere_Combination_YN_IsNull()
        m_DataQuery.AddCriteria("Combination_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Combination_YN_IsNotNull()
        m_DataQuery.AddCriteria("Combination_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ref_Mix_Match_CD null test, for promotions with no reference code.
    ''' </summary>
    Public Sub SetWhere_Ref_Mix_Match_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Mix_Match_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Mix_Match_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Auto_Remove_YN null test.
    ''' </summary>
    Public Sub SetWhere_Auto_Remove_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Remove_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Auto_Remove_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Remove_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Promo_On_Hold_YN null test.
    ''' </summary>
    Public Sub SetWhere_Promo_On_Hold_YN_IsNull()
        m_DataQuery.AddCriteria("Promo_On_Hold_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Promo_On_Hold_YN_IsNotNull()
        m_DataQuery.AddCriteria("Promo_On_Hold_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Price_Groups null test. The string tag matches the other Price_Groups criteria.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_IsNull()
        m_DataQuery.AddCriteria("Price_Groups", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Non-null Price_Groups test. It is the last member, and like the others it only adds to the
    ''' inherited query.
    ''' </summary>
    Public Sub SetWhere_Price_Groups_IsNotNull()
        m_DataQuery.AddCriteria("Price_Groups", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


End Class
