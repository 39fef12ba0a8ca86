' Builds WHERE criteria for a sales query over customer, store, department, sale, quantity, price
' and weight-status columns, each added to the query object inherited as m_DataQuery. Each public
' method checks its input and then appends at most one criterion, so calls accumulate and the same
' column can be filtered more than once. String columns get equals, contains, starts-with,
' ends-with, a no-case equals, a code-driven chooser, an IN list and null tests. Numeric columns
' get equals, greater-than, IN and null tests, and the date column gets equals, ranges, truncated
' equals and open bounds. Blank or unparseable input adds nothing and raises no error.
Option Infer On

Imports GalriVik

''' <summary>
''' Every column region repeats one pattern, so a new column is added by copying a region of the
''' same data type and changing only the column-name literal in each call.
''' </summary>
Public Class V_SalesByCustomerInfoReportQueryHelper
    Inherits BaseQueryHelper
#Region "Set WHERE Cust_Info_TX"
    ''' <summary>
    ''' Plain equality on Cust_Info_TX with no trailing flag. Padding is kept: " abc " is checked as
    ''' "abc" for blankness, but the untrimmed " abc " is what gets compared.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_Equals(value As String)

        ' Trim is used only for the blank test. Nothing, "" and "   " all return before anything
        ' is added, so a blank search box never narrows the query.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Substring match on Cust_Info_TX. Like the starts-with, ends-with and no-case methods below,
    ''' it passes True as the fifth AddCriteria argument, which the plain Equals call leaves out.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Cust_Info_TX_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Cust_Info_TX_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Cust_Info_TX_Equals. The only difference between
    ''' the two calls is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Maps a short code to one of the five string operations: "C" contains, "E" or empty equals,
    ''' "SW" starts-with, "EW" ends-with, "ENC" equals with the True flag. Any other code, such as
    ''' "X", falls through every branch and adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Builds an IN criterion directly through NewQueryCriteria instead of AddCriteria, and sets no
    ''' DataType. The list is taken as given, with no trimming or blank filtering of its items.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_IN_List(values As List(Of String))

        ' An empty list adds nothing. A Nothing list throws NullReferenceException here, because
        ' Count is read without a null check.
        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Cust_Info_TX"
            q.op = DataqueryOps.InQuery
            ' The caller's List instance is assigned to StaticInValues, so the strings it holds
            ' are the IN values used for this criterion.
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Cust_Info_TX_IsNull()
        ' Null tests carry no operand; String.Empty fills the value argument only so the
        ' AddCriteria signature is satisfied.
        m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_Info_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Store_ID"
    ''' <summary>
    ''' Exact match on Store_ID, which is converted to Decimal before it is stored in the criterion.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)

        ' Four exits in order: Nothing, blank, non-numeric ("A1"), then zero. "0", "0.0" and "-0"
        ' all give CDbl = 0 and add nothing, so this method cannot search for a zero Store_ID.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then Exit Sub
        ' A string that passes IsNumeric and CDbl but lies outside Decimal range, such as "1E30",
        ' makes CDec throw OverflowException at this point.
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Unlike Equals, zero is accepted: "0" adds Store_ID &gt; 0. The raw string, not a converted
    ''' number, is passed as the value together with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Same IN construction as the string columns. The values stay strings even though the column
    ''' is numeric, and no numeric check is applied to the items.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Store_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' The "Decimal" type name is passed even though the value argument is empty.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Dol_Sold_NR"
    ''' <summary>
    ''' Dol_Sold_NR equality follows the Store_ID rules: "12.50" becomes 12.5D, while "0" or "abc"
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' A negative input such as "-5" passes IsNumeric and adds Dol_Sold_NR &gt; -5.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' IN filter on Dol_Sold_NR. Items are not checked to be numeric, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Dol_Sold_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Name_TX"
    ''' <summary>
    ''' Name_TX exact match without the trailing flag. Use SetWhere_Name_TX_EqualsNoCase for the
    ''' flagged variant.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Name_TX_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Cust_Info_TX. For example, ("Sm", "SW") adds a flagged
    ''' starts-with on Name_TX, and ("Sm", "sw") adds nothing, because the codes are compared
    ''' exactly as written.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' IN filter on Name_TX built through NewQueryCriteria. A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Name_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Sale_Dtl_DT"
    ''' <summary>
    ''' IsDate rejects text that cannot be read as a date. Accepted text is converted with CDate,
    ''' which follows the current culture's date format, and is compared as-is without the TruncDate
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' The two-argument overload always asks for truncation by forwarding TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(StartValue As String, EndValue As String)
        '  값 범위(between startvalue and endvalue)
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' With a blank start nothing is added, whatever the end holds. With both ends parseable a
    ''' Between criterion is added. With only the start parseable the call degrades to an equality
    ''' on the start. With an unparseable start nothing is added.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        '  값 범위(between startvalue and endvalue, optional Truncate date field)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' IsDate(Nothing) is False, so a Nothing EndValue routes to the equality branch below
        ' instead of throwing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The Between criterion gets colname, both bounds, operator and TruncDate, but no
            ' DataType. This differs from the single-date branch below.
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_Dtl_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            ' Fallback when EndValue is missing or unparseable: for example, a valid start with an
            ' end of "n/a" becomes an equality on the start date, still honoring TruncDateField.
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_Dtl_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub
    ''' <summary>
    ''' Equality on Sale_Dtl_DT with TruncDate forced on. It builds the same criterion as the
    ''' single-date branch of the range method with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(value As String)

        '  truncate datetime column before query
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsDate(value) = False Then Exit Sub
        ' Built through NewQueryCriteria rather than AddCriteria so that TruncDate can be set. The
        ' AddCriteria calls in this class do not pass a TruncDate argument.
        With m_DataQuery.NewQueryCriteria
            .colname = "Sale_Dtl_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With

    End Sub
    ''' <summary>
    ''' Takes a typed DateTime, so nothing is validated. A default (Nothing) DateTime is added as a
    ''' real bound.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(value As DateTime)

        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Pairing LessThan with SetWhere_Sale_Dtl_DT_GreaterThan gives a two-sided filter built from
    ''' two separate criteria, neither of which has TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(value As DateTime)

        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub
    ''' <summary>
    ''' Null test on the date column. The "DateTime" type name is passed with an empty value.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Sale_ID"
    ''' <summary>
    ''' Sale_ID equality. Whitespace around a number such as " 42 " passes IsNumeric and is
    ''' converted to 42D.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Zero and negative values are accepted here, unlike in Equals. The string is passed
    ''' unconverted with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' IN filter on Sale_ID, with string items taken as given.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Sale_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Ref_Sale_Dtl_CD"
    ''' <summary>
    ''' Ref_Sale_Dtl_CD exact match. This and the five string methods after it follow the
    ''' Cust_Info_TX rules exactly.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Code chooser for Ref_Sale_Dtl_CD. An empty or Nothing code gives plain equality, and an
    ''' unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' IN filter on Ref_Sale_Dtl_CD. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Ref_Sale_Dtl_CD"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Qty_Sold_NR"
    ''' <summary>
    ''' Qty_Sold_NR equality skips zero, so "0" cannot select rows with a zero quantity. Use
    ''' GreaterThan or IsNull for those cases instead.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' A fractional quantity such as "1.5" passes IsNumeric and is sent as the raw string with the
    ''' "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Qty_Sold_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Ext_Price_NR"
    ''' <summary>
    ''' Ext_Price_NR equality converts with CDec, so "19.99" becomes 19.99D. Zero and non-numeric
    ''' text add nothing.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Greater-than on Ext_Price_NR accepts zero, so "0" keeps only prices above zero.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Ext_Price_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Ext_Price_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Dept_ID"
    ''' <summary>
    ''' Dept_ID equality skips zero, so passing "0" leaves the query unfiltered by department.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub
    ''' <summary>
    ''' Dept_ID greater-than passes the raw numeric string and accepts zero or negatives.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Dept_ID"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Set WHERE Weight_Status_CD"
    ''' <summary>
    ''' Weight_Status_CD exact match without the trailing flag. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Weight_Status_CD_Equals(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals)

    End Sub
    Public Sub SetWhere_Weight_Status_CD_Contains(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Contains, True)

    End Sub
    Public Sub SetWhere_Weight_Status_CD_StartsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.StartsWith, True)

    End Sub
    Public Sub SetWhere_Weight_Status_CD_EndsWith(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Weight_Status_CD_EqualsNoCase(value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Code chooser for Weight_Status_CD, with the same codes as the other string columns. For
    ''' example, ("A", "ENC") adds a flagged equality.
    ''' </summary>
    Public Sub SetWhere_Weight_Status_CD(value As String, QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' IN filter on Weight_Status_CD. Items are not trimmed, so " A" and "A" are separate values.
    ''' </summary>
    Public Sub SetWhere_Weight_Status_CD_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim q = Me.DataQuery.NewQueryCriteria
            q.colname = "Weight_Status_CD"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If

    End Sub
    Public Sub SetWhere_Weight_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Weight_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Weight_Status_CD. It always adds a criterion, because there is no input to
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Weight_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Weight_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
