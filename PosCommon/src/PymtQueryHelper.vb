' Builds the filter conditions for a payment query, one column and one operator at a time, on the
' shared m_DataQuery object. Most methods take caller text, validate it, and either call
' m_DataQuery.AddCriteria with a column name, a value, a type tag ("Decimal", "String", "DateTime"
' or "Byte()") and an operator, or fill in a criteria object returned by NewQueryCriteria. Calls
' build up state on that shared query object, so a caller makes as many SetWhere calls as it needs
' before the query is run. Blank, non-numeric or non-date input is skipped, so that field adds no
' condition. Numeric columns get Equals, GreaterThan, IN-list and null tests. Text columns add
' Contains, StartsWith, EndsWith, a no-case equals and a dispatcher keyed by a short option code,
' and date columns add ranges, day-truncated equality and typed comparisons.
Option Compare Binary
Option Explicit On
Option Strict On

Imports GalriVik

''' <summary>
''' Adds payment-column filter methods to BaseQueryHelper and declares no fields of its own, so all
''' state lives in the inherited query object that every method writes to.
''' </summary>
Public Class PymtQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Limits payments to sales that have a matching sale_dtl row for one customer. It does this
    ''' with an IN test on Sale_ID against named subquery text, with the customer condition held as
    ''' a separate criterion object.
    ''' </summary>
    Public Sub SetWhere_PymtHasSaleDtlHousePymts(cust_id As Integer)
        Dim QueryCriteria = DataQuery.NewQueryCriteria()
        ' The outer payment row's Sale_ID is the value tested against the Sale_ID values the
        ' subquery yields.
        QueryCriteria.colname = "Sale_ID"
        QueryCriteria.op = DataqueryOps.InQuery
        ' The subquery is correlated through sale_dtl.Sale_ID = V_Pymt.Sale_ID, and it keeps only
        ' rows with Activ_YN 'Y', ERRCRCT_YN 'N' and Ref_Sale_Dtl_CD 'HOUSEPYMT'. The text ends
        ' with a bare 'and' and contains no customer test; that test is the criterion added to
        ' NameSubQueryCriteria below.
        QueryCriteria.NamedSubQuery = "select Sale_ID from sale_dtl where Activ_YN = 'Y' and ERRCRCT_YN='N' and Ref_Sale_Dtl_CD = 'HOUSEPYMT' and sale_dtl.Sale_ID = V_Pymt.Sale_ID and"

        ' Created with New rather than NewQueryCriteria; its only link to the query is the Add
        ' into the parent criterion's NameSubQueryCriteria list.
        Dim custQueryCriteria As New DataQueryCriteria
        ' Qualified with the sale_dtl table name so it names the detail row's customer and not a
        ' V_Pymt column, which the subquery text also references.
        custQueryCriteria.colname = "sale_dtl.Cust_ID"
        custQueryCriteria.op = DataqueryOps._Equals
        ' cust_id is an Integer and goes in unchecked, so unlike the string-based Equals methods a
        ' value of 0 is not skipped; it filters for customer 0.
        custQueryCriteria.value = cust_id

        ' This Add is what ties the house-payment subquery to a single customer; the subquery text
        ' above carries no customer value itself.
        QueryCriteria.NameSubQueryCriteria.Add(custQueryCriteria)
    End Sub
    ''' <summary>
    ''' Unlike SetWhere_TransactionUID_IN_List, which hands the list over as StaticInValues, this
    ''' joins the identifiers into one string and stores it as the NamedSubQuery of an IN criterion.
    ''' Items are concatenated exactly as given, so any quoting the SQL needs must already be part
    ''' of each item.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_IN_Large_List(values As List(Of String))
        '***************************************************************************
        'this is used when the list of transaction ids exceeds the maximum
        'number using a typical in list in which case we have to make
        'up an sql statement as part of teh sql query
        '****************************************************************************

        Dim QueryCriteria As DataQueryCriteria

        ' An empty list adds no TransactionUID condition at all, and a Nothing list throws at
        ' values.Count.
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "TransactionUID"
            ' InQuery with NamedSubQuery text is the same mechanism the house-payment method uses
            ' for a real subquery; here the text is just the joined value list.
            QueryCriteria.op = DataqueryOps.InQuery

            ' Worked trace of the loop below: ["A","B","C"] becomes "A, B, C", because the
            ' separator is only added once bld is non-empty.
            Dim bld As String = String.Empty

            For Each item In values
                ' Empty items leave bld unchanged, so they drop out or double the separator. ["",
                ' "B"] gives "B", and ["A", "", "C"] gives "A, , C".
                If bld <> String.Empty Then
                    bld &= ", "
                End If
                bld &= item
            Next
            QueryCriteria.NamedSubQuery = bld
            ' This is the one method in the class that sets DataQueryCriteriaCondition explicitly,
            ' joining this criterion to the rest with _And.
            QueryCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

        End If

    End Sub

    '----------Select Methods for Column Pymt_ID

    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
        ' Passes only non-blank numeric text with a nonzero value: "  " fails Trim, "12a" fails
        ' IsNumeric, "0" fails the zero test, so zero means no filter. AndAlso short-circuits, so
        ' Trim never runs on Nothing and CDbl never sees unparsable text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The stored value is a Decimal from CDec. A string such as "1E+30" passes IsNumeric
            ' and CDbl but is beyond Decimal's range, so CDec throws OverflowException here
            ' instead of the filter being skipped.
            m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Unlike the Equals guard, zero is allowed here, so "0" gives Pymt_ID greater than zero. The
    ''' original string, not a CDec result, is passed with the "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Builds an IN test from string values without the numeric or zero checks the single-value
    ''' methods apply. It does not call AddCriteria; it fills in the criteria object
    ''' NewQueryCriteria returns.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        ' An empty list creates no criterion, and a Nothing list throws at Count.
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Pymt_ID"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null tests take no operand, so String.Empty fills the value slot; the "Decimal" tag matches
    ''' the other Pymt_ID methods.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Takes no input, so unlike the guarded methods it adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Sale_ID

    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' Same guard as the Pymt_ID Equals method: "12" becomes 12D, while blank, non-numeric or
        ' zero text adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDbl and CDec both parse with the current culture, so the decimal separator that is
            ' accepted follows the running culture.
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Any numeric text is accepted, negatives included: "-1" adds Sale_ID greater than -1, which
    ''' admits a Sale_ID of 0 that the Equals method can never target.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Entries are not validated, so "0" or a blank string stays in the IN list, unlike the Equals
    ''' guard that drops zero.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Sale_ID"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Uses the same "Decimal" tag as the other Sale_ID methods; String.Empty only fills the unused
    ''' value slot.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds the criterion, since there is no input to reject.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Cust_ID

    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Tests V_Pymt's own Cust_ID column. SetWhere_PymtHasSaleDtlHousePymts instead tests the
        ' customer on related sale_dtl rows, so the two can select different payments for the same
        ' customer number.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value reaching AddCriteria is a Decimal, even though the customer parameter of
            ' the house-payment method is an Integer.
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts zero and negatives because only IsNumeric is checked; "0" therefore adds Cust_ID
    ''' greater than zero.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Each string goes in as it is, so duplicates such as ["5","5"] remain duplicates in the list
    ''' handed to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Cust_ID"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Selects payments with no customer recorded; the Equals method cannot do this, because it
    ''' skips blank input instead of testing for null.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the condition on every call, since there is no argument to check.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Store_ID

    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Store numbers follow the numeric guard: "3" becomes 3D, while "", "x" and "0" add
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Because the guard already rejected zero and non-numeric text, CDec here can only
            ' fail on values outside Decimal's range.
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' The raw text is forwarded, so " 7" with a leading space reaches AddCriteria unchanged; the
    ''' Trim call only checks for blankness and does not alter the value.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' A one-item list such as ["4"] gives the same rows as Equals "4", but it also allows "0",
    ''' which Equals rejects.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Store_ID"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The "Decimal" tag keeps the null test consistent with the column's other methods.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Amnt_NR

    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' A zero amount adds no criterion. "12.50" passes and becomes 12.5D, and "0.00" is skipped
        ' because CDbl yields 0.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' To match a zero amount exactly, SetWhere_Amnt_NR_IN_List with ["0"] is the path that
            ' has no zero check.
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' "0" adds Amnt_NR greater than zero, which keeps only positive amounts; "-0.01" would also
    ''' let zero amounts through.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' The strings are not converted, so whether "12.5" and "12.50" match the same rows depends on
    ''' how the query layer renders them for the column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Amnt_NR"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test with no operand.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test on every call.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Pay_DT

    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse the text with the current culture, so the same string can give a
        ' different date under another culture. This compares the full value including time,
        ' unlike SetWhere_Pay_DT_DateTrunc.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            ' The parsed Date, not the text, is handed to AddCriteria with the "DateTime" tag.
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form defaults TruncDateField to True, so a plain range call compares on
    ''' truncated dates.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Handles three cases. A blank or Nothing start adds nothing, and two valid dates give a
    ''' Between. A valid start with a missing or invalid end gives equality on the start alone, and
    ''' an invalid start adds nothing even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for a Nothing EndValue, so a range with only a start date goes
            ' to the single-date branch and not to Between.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Pay_DT"
                ' Start and end are stored in the order given; nothing here swaps or compares
                ' them.
                qryCriteria.value = CDate(StartValue)
                qryCriteria.Endvalue = CDate(EndValue)
                qryCriteria.op = DataqueryOps.Between
                ' The caller's TruncDateField is copied through unchanged, so with the
                ' two-argument overload it is True.
                qryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Pay_DT"
                qryCriteria.value = CDate(StartValue)
                ' With no usable end, the criterion is an equality on the start, so it matches
                ' that one moment (or day, when TruncDate is True), not everything after it.
                qryCriteria.op = DataqueryOps._Equals
                qryCriteria.TruncDate = TruncDateField
                ' This branch tags the value "DateTime" explicitly, as the DateTrunc method also
                ' does.
                qryCriteria.DataType = "DateTime"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Gives the same result as the single-date branch of the Range method with TruncDate forced to
    ''' True, but checks for blank input and IsDate in a single guard.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            ' The With block sets properties on the object NewQueryCriteria returns and keeps no
            ' local reference to it afterwards.
            With m_DataQuery.NewQueryCriteria
                .colname = "Pay_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes a Date, so there is no blank check. An uninitialised Date (Nothing) is the minimum
    ''' Date value and still adds a criterion that excludes almost nothing.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Paired with SetWhere_Pay_DT_GreaterThan, this bounds Pay_DT on both sides with typed Dates
    ''' and no TruncDate flag, unlike the Range method.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the null test; String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Ref_Sale_Pay_CD

    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' Nothing, empty and whitespace-only text are rejected, but the untrimmed value is what
        ' gets stored, so " AB " is compared with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes no trailing flag; the EqualsNoCase variant differs only by adding True as a
            ' fifth argument.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; only the plain Equals variant omits it.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' A prefix match: "CA" would match codes that begin with CA, with whatever wildcard handling
    ''' AddCriteria applies to StartsWith.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The mirror of StartsWith for suffixes, with the same blank check and the same True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Ref_Sale_Pay_CD_Equals except for the trailing True argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Chooses a variant from QueryOption: "C" Contains, "E" or empty Equals, "SW" StartsWith, "EW"
    ''' EndsWith, "ENC" EqualsNoCase. Any other code adds nothing, and so does a blank value
    ''' whatever the option.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Option Compare Binary makes these string comparisons case-sensitive, so "c" or "sw"
            ' match no branch and add no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values go into StaticInValues untrimmed and unchecked, so a blank string in the list stays
    ''' in the list.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Ref_Sale_Pay_CD"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Ref_Card_CO_CD

    Public Sub SetWhere_Ref_Card_CO_CD_Equals(ByVal value As String)
        ' Same blank check as the other text columns; a value of "  " adds nothing, while "VI" is
        ' stored as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True, like the other pattern variants, and leaves any pattern building to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' The prefix variant; blank text is skipped before any criterion is made.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The suffix variant, with the same guard and the same True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the Equals method for this column only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' The same option-code dispatcher as for Ref_Sale_Pay_CD: for example ("VI", "SW") becomes
    ''' StartsWith, and ("VI", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The match is exact and case-sensitive under Option Compare Binary, with no trimming
            ' of QueryOption, so "C " with a trailing space matches no branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Card_CO_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Ref_Card_CO_CD"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test with no operand.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Card_CO_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, always added.
    ''' </summary>
    Public Sub SetWhere_Ref_Card_CO_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Card_CO_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Reg_Num_NR

    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        ' Register numbers use the numeric guard: "2" becomes 2D, while "0" and blank text add
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec can throw OverflowException for numeric text beyond Decimal's range, even
            ' though the guard accepted it.
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Zero and negatives pass; "0" adds Reg_Num_NR greater than zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' No per-item validation; ["1","x"] is stored as given, including the non-numeric entry.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Reg_Num_NR"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, added on every call.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Check_TX

    Public Sub SetWhere_Check_TX_Equals(ByVal value As String)
        ' Check text is stored untrimmed after the blank check, so a leading or trailing space
        ' becomes part of the compared value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The substring variant; AddCriteria receives the raw text plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Check_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' The prefix variant, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Check_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The suffix variant, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Check_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True that the plain Equals method omits.
    ''' </summary>
    Public Sub SetWhere_Check_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatches on QueryOption exactly as the other text columns do; an unknown or lowercase code
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Check_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Each branch calls AddCriteria once, so every successful dispatch adds exactly one
            ' criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Check_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list adds nothing; otherwise the strings are set on the new criterion's
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Check_TX"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test for the check text.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNull()
        m_DataQuery.AddCriteria("Check_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, always added.
    ''' </summary>
    Public Sub SetWhere_Check_TX_IsNotNull()
        m_DataQuery.AddCriteria("Check_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Doc_Num_TX

    Public Sub SetWhere_Doc_Num_TX_Equals(ByVal value As String)
        ' Blank or whitespace document numbers are skipped; others are compared exactly as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix match with the True flag; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same five-way dispatcher: ("123", "C") becomes Contains and ("123", "E") plain Equals, while
    ''' ("  ", "C") adds nothing because the value check comes first.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value check above runs before the option is read, so a bad option paired with a
            ' blank value is never examined.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion only when the list has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Doc_Num_TX"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test, no operand.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IsNull()
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, unconditional.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IsNotNull()
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Ref_TX

    Public Sub SetWhere_Ref_TX_Equals(ByVal value As String)
        ' Reference text passes the blank check and is then stored unmodified.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains variant; True is passed as with the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' StartsWith variant with the same guard.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith variant with the same guard.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus the True flag, the only difference from SetWhere_Ref_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Ref_TX; a Nothing option is treated like "E" and any unlisted
    ''' code is silently ignored.
    ''' </summary>
    Public Sub SetWhere_Ref_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only upper-case "C" selects Contains, because comparison is binary.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values pass through without trimming or validation into StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Ref_TX"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test for Ref_TX.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_IsNull()
        m_DataQuery.AddCriteria("Ref_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test for Ref_TX, always added.
    ''' </summary>
    Public Sub SetWhere_Ref_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ref_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column APROVCODE_TX

    Public Sub SetWhere_APROVCODE_TX_Equals(ByVal value As String)
        ' Approval codes are compared exactly; " 123" with a space differs from "123", since the
        ' value is not trimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with the True flag.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with the True flag.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with the True flag.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same dispatcher pattern: ("A1", "EW") becomes EndsWith and ("A1", "") plain Equals.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' QueryOption is compared only after the value passes its blank check.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty list: no criterion. Nothing: exception at Count.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "APROVCODE_TX"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test, no operand.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IsNull()
        m_DataQuery.AddCriteria("APROVCODE_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, unconditional.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IsNotNull()
        m_DataQuery.AddCriteria("APROVCODE_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column APPROVMSG_TX

    Public Sub SetWhere_APPROVMSG_TX_Equals(ByVal value As String)
        ' Message text is stored exactly as passed once it is known not to be blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search on the message with the True flag.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix search on the message.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix search on the message.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True, as for the other no-case variants.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher for the message column, identical in mapping to the others, so changing one
    ''' mapping here does not change it for any other column.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching branch wins, so the order of the ElseIf tests decides which
            ' variant an ambiguous option such as "" gets.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("APPROVMSG_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An IN list over message text; entries are not trimmed.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "APPROVMSG_TX"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the message column.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_IsNull()
        m_DataQuery.AddCriteria("APPROVMSG_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on the message column.
    ''' </summary>
    Public Sub SetWhere_APPROVMSG_TX_IsNotNull()
        m_DataQuery.AddCriteria("APPROVMSG_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column TransactionUID

    Public Sub SetWhere_TransactionUID_Equals(ByVal value As String)
        ' A single identifier is compared exactly; for many identifiers, the IN_List or
        ' IN_Large_List methods add one criterion instead of one per value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the identifier, True flag passed.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix match on the identifier.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the identifier.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same dispatcher; ("abc", "E") and ("abc", Nothing) both become plain Equals.
    ''' </summary>
    Public Sub SetWhere_TransactionUID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Binary comparison: "e" or "enc" match nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransactionUID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the list as StaticInValues; SetWhere_TransactionUID_IN_Large_List instead joins the
    ''' values into NamedSubQuery text for the same column.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "TransactionUID"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on TransactionUID.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_IsNull()
        m_DataQuery.AddCriteria("TransactionUID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on TransactionUID.
    ''' </summary>
    Public Sub SetWhere_TransactionUID_IsNotNull()
        m_DataQuery.AddCriteria("TransactionUID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Sig_BT

    Public Sub SetWhere_Sig_BT_Equals(ByVal value As String)
    End Sub

    ''' <summary>
    ''' The "Byte()" tag matches a binary column; a null test needs no operand, so no binary value
    ''' is ever compared here.
    ''' </summary>
    Public Sub SetWhere_Sig_BT_IsNull()
        m_DataQuery.AddCriteria("Sig_BT", String.Empty, "Byte()", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on the binary column, always added.
    ''' </summary>
    Public Sub SetWhere_Sig_BT_IsNotNull()
        m_DataQuery.AddCriteria("Sig_BT", String.Empty, "Byte()", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Amnt_On_GC

    Public Sub SetWhere_Amnt_On_GC_Equals(ByVal value As String)
        ' Gift-card amount filter with the numeric guard: "25" becomes 25D, while "0" or "" adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The numeric guard cannot catch out-of-range text such as "1E+30", so CDec may throw
            ' here.
            m_DataQuery.AddCriteria("Amnt_On_GC", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts "0", which adds Amnt_On_GC greater than zero and excludes rows with zero.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_On_GC", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Allows "0" in the list, the way to match a zero amount exactly, since Equals skips zero.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Amnt_On_GC"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test, "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_IsNull()
        m_DataQuery.AddCriteria("Amnt_On_GC", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Amnt_On_GC_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_On_GC", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Cust_Name

    Public Sub SetWhere_Cust_Name_Equals(ByVal value As String)
        ' Name text is compared as given after the blank check; no trimming or case folding is
        ' applied here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the name, the usual True flag.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix match on the name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus True, the only difference from the plain Equals method.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher for names; for example ("Lee", "SW") adds a StartsWith criterion and ("Lee",
    ''' "sw") adds nothing, because of binary comparison.
    ''' </summary>
    Public Sub SetWhere_Cust_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Each branch is a single AddCriteria call with the same column and value; only the
            ' operator and flag differ.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cust_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over names, stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Cust_Name"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IsNull()
        m_DataQuery.AddCriteria("Cust_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on the name.
    ''' </summary>
    Public Sub SetWhere_Cust_Name_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Creat_BY

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Creator text is matched exactly; whitespace-only input adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same mapping from option code to operator as every other text column; unknown codes are
    ''' dropped silently.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Checked first, so "C" never falls through to a later branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over creator values; nothing is added for an empty list.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Creat_BY"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, unconditional.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Creat_DT

    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Full-value date equality after culture-dependent parsing; a value with a time part only
        ' matches rows with that exact time, unlike the DateTrunc variant.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Pay_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three-way logic as SetWhere_Pay_DT_Range, applied to Creat_DT: blank start adds
    ''' nothing, two dates give Between, a lone valid start gives equality.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A Nothing or unparsable EndValue fails IsDate and sends a valid start to the
            ' equality branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Creat_DT"
                qryCriteria.value = CDate(StartValue)
                qryCriteria.Endvalue = CDate(EndValue)
                qryCriteria.op = DataqueryOps.Between
                ' TruncDate follows the caller's flag in both branches.
                qryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Creat_DT"
                qryCriteria.value = CDate(StartValue)
                ' Equality on the start only, so this matches that moment or, when truncated, that
                ' day.
                qryCriteria.op = DataqueryOps._Equals
                qryCriteria.TruncDate = TruncDateField
                qryCriteria.DataType = "DateTime"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Day-level equality: TruncDate is always True here, whatever the Range overloads would
    ''' default to.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            ' Properties are set on the NewQueryCriteria result inside the With block; no further
            ' reference to it is kept.
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Typed Date input with no guard; Nothing becomes the minimum Date and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on the raw Date; combined with GreaterThan it bounds the column without truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Mod_BY

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Modifier text is stored untrimmed once it passes the blank check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Option-code dispatcher for Mod_BY; a blank value stops it before the option is looked at.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact, case-sensitive match on "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list for Mod_BY, skipped when empty.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Mod_BY"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Mod_DT

    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Exact date-time equality on Mod_DT after parsing with the current culture.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument range with truncation on by default.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same branching as the other date ranges: Between for two dates, equality for a lone valid
    ''' start, nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both strings must parse for Between; one bad end turns the range into a single-date
            ' match.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Mod_DT"
                qryCriteria.value = CDate(StartValue)
                qryCriteria.Endvalue = CDate(EndValue)
                qryCriteria.op = DataqueryOps.Between
                ' The caller's truncation choice is kept as given.
                qryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Mod_DT"
                qryCriteria.value = CDate(StartValue)
                ' Single-date fallback, equality on the start value.
                qryCriteria.op = DataqueryOps._Equals
                qryCriteria.TruncDate = TruncDateField
                qryCriteria.DataType = "DateTime"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Always truncates, giving a whole-day match for Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            ' Sets column, value, operator, truncation and type on the new criterion in one With
            ' block.
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Unvalidated Date input; an unset Date is the minimum value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan with the typed Date, no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Activ_YN

    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Flag text is compared exactly, so "y" and "Y" are different values for this method;
        ' EqualsNoCase passes the True flag instead.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True, the alternative when the flag's letter case may vary.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher for Activ_YN using the same codes; ("Y", Nothing) becomes plain Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Binary comparison, so only upper-case "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' ["Y","N"] yields an IN criterion over both values; an empty list yields none.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Activ_YN"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test, no operand.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, always added.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column AcqRefData

    Public Sub SetWhere_AcqRefData_Equals(ByVal value As String)
        ' Stored exactly as passed once known to be non-blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher with the shared code set; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_AcqRefData(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Checked before the other codes, so "C" always means Contains.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("AcqRefData", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list, created only for a non-empty list.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "AcqRefData"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_IsNull()
        m_DataQuery.AddCriteria("AcqRefData", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_AcqRefData_IsNotNull()
        m_DataQuery.AddCriteria("AcqRefData", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column ProcessData

    Public Sub SetWhere_ProcessData_Equals(ByVal value As String)
        ' Exact comparison on the raw text after the blank check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_ProcessData_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_ProcessData_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_ProcessData_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_ProcessData_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option mapping; ("x", "EW") becomes EndsWith.
    ''' </summary>
    Public Sub SetWhere_ProcessData(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case-sensitive code match.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ProcessData", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list, unvalidated entries.
    ''' </summary>
    Public Sub SetWhere_ProcessData_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "ProcessData"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_ProcessData_IsNull()
        m_DataQuery.AddCriteria("ProcessData", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_ProcessData_IsNotNull()
        m_DataQuery.AddCriteria("ProcessData", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column TVR_Data

    Public Sub SetWhere_TVR_Data_Equals(ByVal value As String)
        ' Value compared as given; whitespace-only input adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Option-code dispatcher; Nothing or "" means plain Equals.
    ''' </summary>
    Public Sub SetWhere_TVR_Data(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Upper-case "C" only.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TVR_Data", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list when non-empty.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "TVR_Data"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_IsNull()
        m_DataQuery.AddCriteria("TVR_Data", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_TVR_Data_IsNotNull()
        m_DataQuery.AddCriteria("TVR_Data", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column AID_Data

    Public Sub SetWhere_AID_Data_Equals(ByVal value As String)
        ' Exact match on the given text after the blank check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_AID_Data_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_AID_Data_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_AID_Data_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_AID_Data_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same dispatcher mapping as the other text columns.
    ''' </summary>
    Public Sub SetWhere_AID_Data(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case-sensitive "C" check.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("AID_Data", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the given strings.
    ''' </summary>
    Public Sub SetWhere_AID_Data_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "AID_Data"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_AID_Data_IsNull()
        m_DataQuery.AddCriteria("AID_Data", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_AID_Data_IsNotNull()
        m_DataQuery.AddCriteria("AID_Data", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column IAD_Data

    Public Sub SetWhere_IAD_Data_Equals(ByVal value As String)
        ' Exact match on the given text after the blank check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Shared option-code dispatcher; unrecognised codes leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_IAD_Data(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Upper-case "C" only.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("IAD_Data", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list, none added for an empty list.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "IAD_Data"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_IsNull()
        m_DataQuery.AddCriteria("IAD_Data", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_IAD_Data_IsNotNull()
        m_DataQuery.AddCriteria("IAD_Data", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column TSI_Data

    Public Sub SetWhere_TSI_Data_Equals(ByVal value As String)
        ' Exact match on the raw value once it is known not to be blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher; ("9", "E") becomes plain Equals.
    ''' </summary>
    Public Sub SetWhere_TSI_Data(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Binary comparison of the code.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TSI_Data", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list when the list is non-empty.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "TSI_Data"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_IsNull()
        m_DataQuery.AddCriteria("TSI_Data", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_TSI_Data_IsNotNull()
        m_DataQuery.AddCriteria("TSI_Data", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column ARC_Data

    Public Sub SetWhere_ARC_Data_Equals(ByVal value As String)
        ' Exact match on the raw value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same code mapping; a lowercase code adds nothing.
    ''' </summary>
    Public Sub SetWhere_ARC_Data(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Upper-case "C" only.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ARC_Data", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list when non-empty.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "ARC_Data"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_IsNull()
        m_DataQuery.AddCriteria("ARC_Data", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_ARC_Data_IsNotNull()
        m_DataQuery.AddCriteria("ARC_Data", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column CVM_Data

    Public Sub SetWhere_CVM_Data_Equals(ByVal value As String)
        ' Exact match after the blank check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same dispatcher; the value check precedes the option check.
    ''' </summary>
    Public Sub SetWhere_CVM_Data(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case-sensitive "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CVM_Data", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list when non-empty.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "CVM_Data"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_IsNull()
        m_DataQuery.AddCriteria("CVM_Data", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_CVM_Data_IsNotNull()
        m_DataQuery.AddCriteria("CVM_Data", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Entry_Method

    Public Sub SetWhere_Entry_Method_Equals(ByVal value As String)
        ' Entry method text is compared as given; " X" and "X" are different values here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher for Entry_Method with the shared code set.
    ''' </summary>
    Public Sub SetWhere_Entry_Method(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Upper-case "C" only.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Entry_Method", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list, for example ["A","B"], built only when non-empty.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Entry_Method"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_IsNull()
        m_DataQuery.AddCriteria("Entry_Method", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Entry_Method_IsNotNull()
        m_DataQuery.AddCriteria("Entry_Method", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column TC_Data

    Public Sub SetWhere_TC_Data_Equals(ByVal value As String)
        ' Exact match on the raw value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_TC_Data_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_TC_Data_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_TC_Data_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_TC_Data_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same dispatcher mapping.
    ''' </summary>
    Public Sub SetWhere_TC_Data(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Case-sensitive "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TC_Data", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list when non-empty.
    ''' </summary>
    Public Sub SetWhere_TC_Data_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "TC_Data"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_TC_Data_IsNull()
        m_DataQuery.AddCriteria("TC_Data", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_TC_Data_IsNotNull()
        m_DataQuery.AddCriteria("TC_Data", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column EMVApplicationPreferredName

    Public Sub SetWhere_EMVApplicationPreferredName_Equals(ByVal value As String)
        ' Preferred-name text is compared exactly as passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher for EMVApplicationPreferredName; ("abc", "ENC") becomes equality with the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Upper-case "C" only.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("EMVApplicationPreferredName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list when non-empty.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "EMVApplicationPreferredName"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_IsNull()
        m_DataQuery.AddCriteria("EMVApplicationPreferredName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_EMVApplicationPreferredName_IsNotNull()
        m_DataQuery.AddCriteria("EMVApplicationPreferredName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Name_TX

    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Name_TX is a separate column from Cust_Name and has its own full set of methods; the
        ' value is compared untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring variant with True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix variant with True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix variant with True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality plus True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatcher for Name_TX with the same codes as Cust_Name.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Upper-case "C" only.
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
        End If
    End Sub

    ''' <summary>
    ''' IN list when non-empty.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "Name_TX"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column POS_Sale_NR

    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        ' Sale-number filter with the numeric guard: "1001" becomes 1001D, while "0" or "" adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec can still throw for numeric text beyond Decimal's range.
            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Raw text with the "Decimal" tag; zero and negatives are allowed.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Unvalidated strings go into the IN list, so "0" is allowed here even though Equals skips it.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "POS_Sale_NR"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test, "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column Finance_Charge_DT

    Public Sub SetWhere_Finance_Charge_DT_Equals(ByVal value As String)
        ' Exact date-time equality after culture-dependent parsing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Finance_Charge_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Truncation defaults to True for the two-argument range.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Call SetWhere_Finance_Charge_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three-way branching as the other date ranges, applied to Finance_Charge_DT.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse; otherwise a valid start becomes a single-date match.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Finance_Charge_DT"
                qryCriteria.value = CDate(StartValue)
                qryCriteria.Endvalue = CDate(EndValue)
                qryCriteria.op = DataqueryOps.Between
                ' Keeps the caller's truncation flag.
                qryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Finance_Charge_DT"
                qryCriteria.value = CDate(StartValue)
                ' Equality on the start alone when no usable end is given.
                qryCriteria.op = DataqueryOps._Equals
                qryCriteria.TruncDate = TruncDateField
                qryCriteria.DataType = "DateTime"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Whole-day match: TruncDate is forced True.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsDate(value) Then
            ' All criterion properties are set inside the With block on the new object.
            With m_DataQuery.NewQueryCriteria
                .colname = "Finance_Charge_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Unvalidated Date; Nothing becomes the minimum Date value.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Finance_Charge_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan with the typed Date and no truncation.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Finance_Charge_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Finance_Charge_DT.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_IsNull()
        m_DataQuery.AddCriteria("Finance_Charge_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Finance_Charge_DT.
    ''' </summary>
    Public Sub SetWhere_Finance_Charge_DT_IsNotNull()
        m_DataQuery.AddCriteria("Finance_Charge_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '----------Select Methods for Column PymtDtlsAmnt_NR

    Public Sub SetWhere_PymtDtlsAmnt_NR_Equals(ByVal value As String)
        ' Numeric guard again: "0.00" yields 0 from CDbl and is skipped, and "40" becomes 40D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
               AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec overflow is still possible for very large numeric text.
            m_DataQuery.AddCriteria("PymtDtlsAmnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero allowed; "0" gives PymtDtlsAmnt_NR greater than zero.
    ''' </summary>
    Public Sub SetWhere_PymtDtlsAmnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
                  AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("PymtDtlsAmnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' The IN list is the path to an exact zero match, since Equals drops zero.
    ''' </summary>
    Public Sub SetWhere_PymtDtlsAmnt_NR_IN_List(values As List(Of String))
        Dim QueryCriteria As DataQueryCriteria
        If values.Count > 0 Then
            QueryCriteria = DataQuery.NewQueryCriteria
            QueryCriteria.colname = "PymtDtlsAmnt_NR"
            QueryCriteria.op = DataqueryOps.InQuery
            QueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test, "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_PymtDtlsAmnt_NR_IsNull()
        m_DataQuery.AddCriteria("PymtDtlsAmnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test, "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_PymtDtlsAmnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("PymtDtlsAmnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


End Class
