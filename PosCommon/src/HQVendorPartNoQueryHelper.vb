' Collects WHERE conditions for a query over vendor part-number rows by adding criteria to the
' DataQuery object inherited from BaseQueryHelper, one group of SetWhere methods per column.
' Callers may invoke any number of these methods before the query runs. Each call either adds one
' criterion or, when its input is blank or cannot be parsed, adds nothing, so a search form can
' pass every box through unchanged. Text columns get equality, substring, prefix, suffix and
' flagged-equality forms plus a dispatcher that picks one by option code. Numeric columns get
' non-zero equality, greater-than, list and null tests, and date columns add range and whole-day
' matches. List filters either hand the strings to the criterion as a static IN set or, in one
' method, build a quoted literal list as a named subquery.
Imports GalriVik

''' <summary>
''' Keeps no fields of its own. Every method writes into the query object supplied by
''' BaseQueryHelper, reached here either as m_DataQuery or through the DataQuery property.
''' </summary>
Public Class HQVendorPartNoQueryHelper
    Inherits BaseQueryHelper

#Region "Where Criteria"

    ''' <summary>
    ''' Builds the IN list as literal quoted text in NamedSubQuery, where the other list methods
    ''' pass StaticInValues. Each value is wrapped in single quotes and any quote inside it is
    ''' doubled, so values O'Neil and A1 give 'O''Neil','A1'. An empty list adds no criterion, and a
    ''' Nothing list fails at the Count check.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List2(values As List(Of String))

        If (values.Count > 0) Then
            ' The criterion comes from NewQueryCriteria and its fields are set on that returned
            ' object; no reference to it is kept here once the method ends.
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "VendorPartNo"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            ' Seeded with only the opening quote. The isFirst test keeps a separator off the
            ' front, even when the first value is empty.
            Dim SubQuery As String = "'"
            Dim isFirst As Boolean = True
            ' Values keep their list order and duplicates are not removed, so A1, A1 yields
            ' 'A1','A1'.
            For Each v As String In values
                If Not isFirst Then
                    ' Closes the previous literal and opens the next one in a single step, so the
                    ' comma always sits between two quotes.
                    SubQuery += "','"
                End If
                isFirst = False
                ' Doubling each single quote keeps a value such as O'Neil inside its own literal
                ' instead of ending it early and spilling the rest into the statement text.
                SubQuery += Replace(v, "'", "''")
            Next
            ' Closes the last literal; with a single value X the finished text is just 'X'.
            SubQuery += "'"
            ' The text goes into the same NamedSubQuery field that SetWhere_Item_IsActive fills
            ' with a SELECT statement, here holding a literal value list instead.
            QueryCriteria.NamedSubQuery = SubQuery
        End If

    End Sub

    ''' <summary>
    ''' Limits Item_ID to the ids returned by a subquery over the Item table and gives that subquery
    ''' its own condition on Activ_YN. It takes no input, so every call adds the criterion without
    ''' any check.
    ''' </summary>
    Public Sub SetWhere_Item_IsActive()

        Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
        QueryCriteria.colname = "Item_ID"
        ' InQuery here pairs with NamedSubQuery, not with the StaticInValues property the plain
        ' list methods fill.
        QueryCriteria.op = GalriVik.DataqueryOps.InQuery
        ' The SELECT carries no WHERE text of its own; the active filter is attached below as a
        ' structured criterion on the subquery.
        Dim SubQuery As String = "Select Item_ID from Item"
        QueryCriteria.NamedSubQuery = SubQuery

        ' Created with New rather than NewQueryCriteria, so it reaches the query only through the
        ' subquery's criteria list it is added to.
        Dim subcrit As New DataQueryCriteria

        subcrit.colname = "Activ_YN"
        subcrit.op = GalriVik.DataqueryOps._Equals
        ' The value Y is fixed here and is not taken from the caller.
        subcrit.value = "Y"
        ' Attached to this criterion's nested subquery list, not to the outer query's own
        ' criteria.
        QueryCriteria.NameSubQueryCriteria.Add(subcrit)

    End Sub

    ''' <summary>
    ''' Nothing, blank, non-numeric or zero input adds no criterion, so an untouched numeric box
    ''' showing 0 does not filter. Input 12 becomes the decimal 12 and filters Part_ID equal to 12;
    ''' 0, 0.0 and abc are all skipped.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(value As String)
        ' OrElse stops before Trim when the value is Nothing, so a Nothing input returns quietly
        ' instead of throwing on the Trim call.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' CDbl is used only for the zero test; the value actually passed on is converted
        ' separately with CDec, keeping decimal precision.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, unlike the equality form, so 0 gives Part_ID greater than 0; only blank or
    ''' non-numeric input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            ' The original string is passed, tagged with the Decimal type name, instead of the
            ' CDec result the equality form passes.
            m_DataQuery.AddCriteria("Part_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' The ids arrive as strings and are not tested for being numeric; the list goes to
    ''' StaticInValues as received. An empty list adds nothing, and a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Part_ID"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds the null test on Part_ID.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Part_ID_IsNotNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The trimmed copy serves only the blank test; the untrimmed value is passed, so input with
    ''' surrounding spaces keeps those spaces in the comparison.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' Called without the fifth AddCriteria argument; SetWhere_VendorPartNo_EqualsNoCase is
        ' this same call with True added.
        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase each pass True as the fifth AddCriteria
    ''' argument, which plain Equals leaves out.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Same guard as Contains; only the operator changes to StartsWith.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Whitespace-only input counts as blank and adds nothing, since the test trims before checking
    ''' for emptiness.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Differs from SetWhere_VendorPartNo_Equals only by the True passed as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Picks one operator from an option code: C is contains, E or empty is equals, SW is starts
    ''' with, EW is ends with, and ENC is equals with the extra True argument. A Nothing code
    ''' compares equal to String.Empty in Visual Basic and so takes the E branch, while any other
    ''' code, such as X, adds nothing. Blank values are dropped before the code is looked at.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Branches are tested top to bottom and the first match wins.
        If QueryOption = "C" Then
            ' C gives the same call SetWhere_VendorPartNo_Contains makes, flag included.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Both E and an empty code land here, giving equality without the flag.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' An empty code has already matched the E branch above, so only ENC reaches this call.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Passes the values as a static IN set; SetWhere_VendorPartNo_IN_List2 filters the same column
    ''' by building quoted text instead. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "VendorPartNo"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input; each call adds the null test on VendorPartNo, tagged String like the
    ''' column's other criteria.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as Part_ID: 7 filters Item_ID equal to the decimal 7, while blank, non-numeric or
    ''' zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here, so 0 adds Item_ID greater than 0; the input string itself is passed
    ''' on.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' The strings go to StaticInValues without a numeric check; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Item_ID"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input to check; always adds the Item_ID null test.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Vendor_ID equality: 3 filters on the decimal 3, while 0, blank or non-numeric input leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero counts here, unlike in the equality form, so 0 yields Vendor_ID greater than 0.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' List order and any duplicates pass through as given; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Vendor_ID"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input; every call adds the null test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero input is skipped like a blank one, so 0 adds nothing while 5 filters Min_Qty_NR equal
    ''' to 5.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only blank and non-numeric text is rejected, so 0 here adds Min_Qty_NR greater than 0.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Values go to StaticInValues as strings with no numeric test; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Min_Qty_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test; there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Min_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' 2.5 filters Order_Qty_NR equal to 2.5 through CDec, while 0 and blank input add nothing.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative text such as -1 passes IsNumeric and is forwarded as the string -1.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing; otherwise the list becomes the static IN set on Order_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Order_Qty_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input; adds the Order_Qty_NR null test on every call.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Matches the full date and time, since no TruncDate is set here, unlike
    ''' SetWhere_Creat_DT_DateTrunc. IsDate and CDate follow the current culture, so the same text
    ''' can parse to different dates on differently configured machines; unparseable text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsDate(value) Then
            ' The parsed DateTime, not the text, is handed to AddCriteria with the DateTime type
            ' name.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Shorthand for the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)

        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' A blank start adds nothing even when the end is a valid date. When both parse, one Between
    ''' criterion is added; a parseable start with a missing or unparseable end falls back to
    ''' equality on the start alone; an unparseable start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' IsDate returns False for Nothing, so a Nothing end sends control to the single-date
        ' branch instead of raising an error.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim QueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Creat_DT"
            QueryCriteria.value = CDate(StartValue)
            ' Start and end are not reordered; a start later than the end goes into the criterion
            ' exactly as given.
            QueryCriteria.Endvalue = CDate(EndValue)
            QueryCriteria.op = GalriVik.DataqueryOps.Between
            ' TruncDate comes from the caller here, whereas SetWhere_Creat_DT_DateTrunc always
            ' sets it to True.
            QueryCriteria.TruncDate = TruncDateField
            ' Leaving here keeps the single-date branch below from adding a second Creat_DT
            ' criterion.
            Exit Sub
        End If

        ' Reached when only the start parses, for example with an end of abc or a blank end.
        If IsDate(StartValue) Then
            Dim QueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Creat_DT"
            QueryCriteria.value = CDate(StartValue)
            ' Falls back to equality on the start date, keeping the caller's TruncDate choice.
            QueryCriteria.op = GalriVik.DataqueryOps._Equals
            QueryCriteria.TruncDate = TruncDateField
            ' DataType is set on this branch only; the Between branch above leaves it as
            ' NewQueryCriteria provided it.
            QueryCriteria.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Like the range method given only a start, but TruncDate is always True; blank or unparseable
    ''' input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsDate(value) Then
            Dim QueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Creat_DT"
            QueryCriteria.value = CDate(value)
            QueryCriteria.op = GalriVik.DataqueryOps._Equals
            ' Fixed at True, where the range fallback sets it only when the caller asks for it.
            QueryCriteria.TruncDate = True
            QueryCriteria.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Takes a DateTime, so there is no blank or parse check; passing Nothing from Visual Basic
    ''' gives DateTime.MinValue, and the criterion becomes Creat_DT greater than that value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No TruncDate is set, so the caller's DateTime, time part included, is the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Tagged DateTime like the column's other criteria; takes no input.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_BY exact match on the untrimmed value; whitespace-only input is treated as blank and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY, passing True as the fifth argument as every non-Equals text
    ''' form does.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix match; same blank rule as the other Creat_BY forms.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same call as SetWhere_Creat_BY_Equals plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Uses the option codes of SetWhere_VendorPartNo: C, E or empty, SW, EW and ENC; anything else
    ''' adds nothing, and a blank value stops before the code is read.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' E and an empty or Nothing code both end here.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' The E branch already catches an empty code, so only ENC selects this call.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN set on Creat_BY; an empty list adds nothing and a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Creat_BY"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Takes no input; every call adds the not-null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact date-and-time match on Mod_DT with no truncation; unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)

        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Same branching as the Creat_DT range: a blank start adds nothing, two dates give Between,
    ''' and a start date alone gives equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' Both strings must parse; a Nothing or blank end fails IsDate and falls through to the
        ' next check.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim QueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Mod_DT"
            QueryCriteria.value = CDate(StartValue)
            QueryCriteria.Endvalue = CDate(EndValue)
            QueryCriteria.op = GalriVik.DataqueryOps.Between
            QueryCriteria.TruncDate = TruncDateField
            ' Stops here so the equality branch cannot add a second Mod_DT criterion.
            Exit Sub
        End If

        ' Only the start parsed, so the criterion becomes a single-date equality.
        If IsDate(StartValue) Then
            Dim QueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Mod_DT"
            QueryCriteria.value = CDate(StartValue)
            QueryCriteria.op = GalriVik.DataqueryOps._Equals
            QueryCriteria.TruncDate = TruncDateField
            ' Only this fallback sets DataType.
            QueryCriteria.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Always sets TruncDate to True, whatever value NewQueryCriteria starts it with.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Unparseable text, such as a misspelled month, adds nothing.
        If IsDate(value) Then
            Dim QueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Mod_DT"
            QueryCriteria.value = CDate(value)
            QueryCriteria.op = GalriVik.DataqueryOps._Equals
            QueryCriteria.TruncDate = True
            QueryCriteria.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' No validation: any DateTime adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds Mod_DT less than the given DateTime on every call, time part included.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No input; every call adds the not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY; the value keeps any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as the other non-Equals text forms do.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix form; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix form with the same flag and blank rule.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' The Equals call for Mod_BY with True added.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Mod_BY; a Nothing or empty code means E, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only for ENC, since an empty code already took the E branch.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' An empty list leaves the query unchanged; otherwise the strings become the static IN set.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Mod_BY"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN; the value is passed as typed, with no case change made here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN, flagged True like the other loose forms.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix form on Activ_YN; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix form on Activ_YN with the True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' The Equals call plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same code table as the other text columns; an unrecognised code such as Y adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only ENC lands here; an empty code was taken by the E branch.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Passing Y and N gives an IN set of both; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Activ_YN"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input; always adds the Activ_YN null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Order_YN exact match; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' True is passed as the fifth argument, as in every Contains form in this class.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix form on Order_YN.
    ''' </summary>
    Public Sub SetWhere_Order_YN_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix form on Order_YN.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Equals with the True argument added.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Code table: C, E or empty, SW, EW, ENC; any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Order_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only for ENC.
            m_DataQuery.AddCriteria("Order_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN set on Order_YN; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Order_YN"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input; every call adds the Order_YN null test.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IsNull()
        m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_YN_IsNotNull()
        m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Vendor_Name_TX with the text as given, leading and trailing spaces included.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring search on Vendor_Name_TX; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix search on Vendor_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix search on Vendor_Name_TX, flagged True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same as the Equals form plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Vendor_Name_TX; a Nothing code behaves as empty and therefore as E.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only ENC reaches this branch.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN set on Vendor_Name_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Vendor_Name_TX"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No input; adds the not-null test on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Vendor_PO_Description_TX, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains with the True argument; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix form with the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix form with the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Equals plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Empty codes stop at the E branch, so this runs only for ENC.
            m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN set; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Vendor_PO_Description_TX"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_PO_Description_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_PO_Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_PO_Description_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_PO_Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cost_NR equality: 9.99 filters on the decimal 9.99, while 0, blank or non-numeric text adds
    ''' nothing, so a cost of zero cannot be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' 0 adds Cost_NR greater than 0, since only blank and non-numeric input are skipped.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Strings pass unchecked to the static IN set; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Cost_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input; adds the Cost_NR null test.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Order_Item_ID equality under the same zero-skipping rule as the other id columns.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted and the string is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Order_Item_ID"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Order_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Extra_Cost_NR equality: 1.5 filters on 1.5 and 0 adds nothing.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Extra_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards the string tagged Decimal; 0 gives Extra_Cost_NR greater than 0.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Extra_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Static IN set; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Extra_Cost_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Extra_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Extra_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Freight_Cost_NR equality; zero, blank and non-numeric input are skipped.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Freight_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted; the raw string is passed.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Freight_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Freight_Cost_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Freight_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Freight_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cost_Discount_NR equality: 0 adds nothing and 10 filters on 10.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_Discount_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative values such as -5 pass IsNumeric and are forwarded as text.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_Discount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Cost_Discount_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_Discount_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_Discount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sugg_Price_NR equality under the non-zero rule.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sugg_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' 0 gives Sugg_Price_NR greater than 0.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sugg_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Sugg_Price_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sugg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sugg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sugg_Margin_NR equality; a margin input of 0 adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sugg_Margin_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Sugg_Margin_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No input; adds the null test on Sugg_Margin_NR.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sugg_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Vendor_YN exact match on the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Substring form with the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix form with the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix form with the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Equals plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Code table as for the other text columns.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only ENC gets here; an empty code matched earlier.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN set; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Default_Vendor_YN"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Case_Cost_NR equality; zero is skipped like blank.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted; the string is forwarded.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Case_Cost_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Case_Cost_NR"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Case_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Case_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Vendor_Unit_TX exact match on the untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains with the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    ''' <summary>
    ''' Prefix form on Vendor_Unit_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    ''' <summary>
    ''' Suffix form on Vendor_Unit_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Equals plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher; a Nothing or empty code means E.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only ENC reaches this call.
            m_DataQuery.AddCriteria("Vendor_Unit_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Static IN set on Vendor_Unit_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Unit_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Vendor_Unit_TX"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_Unit_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Unit_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Unit_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Unit_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Store_Catalog_ID equality: 4 filters on 4 and 0 adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted; the raw string is forwarded.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing; a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim QueryCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Store_Catalog_ID"
            QueryCriteria.op = GalriVik.DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Takes no input; always adds the not-null test on Store_Catalog_ID.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
