''' <summary>
''' Builds filter conditions for accounting entry detail rows by adding criteria to the query object
''' inherited from GalriVik.BaseQueryHelper. Each SetWhere_ method first checks its input for null,
''' blank, numeric or date text, and adds nothing when the check fails, so callers can pass raw form
''' values without testing them first. Criteria reach the query in one of two ways: AddCriteria
''' takes a column name, a value, a type name and an operator, while NewQueryCriteria returns an
''' object whose properties are then set in place. Calls accumulate, so a caller builds a filter by
''' calling several methods before the query runs. The first three methods test the debit and the
''' credit column of a pair together, and the other methods each test a single column.
''' </summary>
Public Class AccountingEntriesDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Matches rows where either the debit or the credit account column equals value. Empty or
    ''' non-numeric input adds nothing. Unlike the single-column Equals methods below, zero is not
    ''' skipped, and the original string is stored as the criterion value instead of a converted
    ''' number.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_Equals(ByVal value As String)
        ' Only null or empty is tested here, without trimming. IsNumeric on the next line then
        ' turns away text such as "abc".
        If String.IsNullOrEmpty(value) = False Then
            If IsNumeric(value) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                criteria1.colname = "Debit_Accounting_Account_ID"
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.value = value
                ' StartParen on the first criterion and EndParen on the second bracket the two
                ' columns together. The _Or setting on the first one describes the link between
                ' them, so "5" gives the group (Debit_Accounting_Account_ID = 5 OR
                ' Credit_Accounting_Account_ID = 5).
                criteria1.StartParen = True
                criteria1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

                Dim criteria2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                criteria2.colname = "Credit_Accounting_Account_ID"
                criteria2.op = GalriVik.DataqueryOps._Equals
                criteria2.value = value
                criteria2.EndParen = True
                ' The closing criterion carries _And rather than _Or, and that is the link
                ' recorded after the bracketed pair.
                criteria2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same debit-or-credit pairing as the account method above, here on the item ID columns. For
    ''' example, "7" gives (Debit_Accounting_Item_ID = 7 OR Credit_Accounting_Item_ID = 7), and "0"
    ''' is kept as well.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_Item_Equals(ByVal value As String)
        If String.IsNullOrEmpty(value) = False Then
            If IsNumeric(value) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                criteria1.colname = "Debit_Accounting_Item_ID"
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.value = value
                criteria1.StartParen = True
                criteria1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

                Dim criteria2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                criteria2.colname = "Credit_Accounting_Item_ID"
                criteria2.op = GalriVik.DataqueryOps._Equals
                criteria2.value = value
                criteria2.EndParen = True
                criteria2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same debit-or-credit pairing again, on the department ID columns. Input that is empty or
    ''' fails IsNumeric adds no criterion, so a blank department box leaves the query as it was.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_Department_Equals(ByVal value As String)
        If String.IsNullOrEmpty(value) = False Then
            If IsNumeric(value) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                criteria1.colname = "Debit_Accounting_Dept_ID"
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.value = value
                criteria1.StartParen = True
                criteria1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

                Dim criteria2 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                criteria2.colname = "Credit_Accounting_Dept_ID"
                criteria2.op = GalriVik.DataqueryOps._Equals
                criteria2.value = value
                criteria2.EndParen = True
                criteria2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
            End If
        End If
    End Sub

    ''' <summary>
    ''' Amount range on Amnt_NR. Nothing is added unless the start value is numeric. Without a
    ''' numeric end value the range has no upper end.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Between(ByVal value As String, ByVal endvalue As String)
        If String.IsNullOrEmpty(value) = False Then
            If IsNumeric(value) Then
                If String.IsNullOrEmpty(endvalue) = False AndAlso IsNumeric(endvalue) Then
                    Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                    criteria1.colname = "Amnt_NR"
                    ' Both bounds are handed over as the caller's strings, with no CDec
                    ' conversion, so "10" and "20.5" reach the criterion as text.
                    criteria1.op = GalriVik.DataqueryOps.BETWEEN
                    criteria1.value = value
                    criteria1.Endvalue = endvalue
                Else
                    ' With no usable end value, the start value is a lower bound
                    ' (Amnt_NR >= value). For example, ("50", "") matches amounts of 50 and
                    ' above.
                    Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
                    criteria1.colname = "Amnt_NR"
                    criteria1.op = GalriVik.DataqueryOps.GreaterThanOrEqualTo
                    criteria1.value = value
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Accounting_Entry_ID = value. Null input, blank or whitespace-only input, non-numeric
    ''' text, and anything numerically equal to zero (such as "0" or "0.00") all add nothing, so
    ''' this method can't search for an ID of zero.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_Equals(value As String)
        ' The IsNot Nothing test must come first: AndAlso short-circuits, so value.Trim is never
        ' called on Nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' CDbl is used only for the zero test. The criterion itself gets CDec(value), so
                ' "12.50" is passed as the decimal 12.5 with type name Decimal.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Accounting_Entry_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds Accounting_Entry_ID &gt; value. Unlike Equals, zero passes the checks, and the original
    ''' string rather than a converted number goes to AddCriteria, so "0" asks for IDs greater than
    ''' 0.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Accounting_Entry_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN criterion over the given strings, and an empty list adds nothing. values must not
    ''' be Nothing, because Count is read without a null check.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Accounting_Entry_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            ' The entries are not checked with IsNumeric here, unlike the single-value numeric
            ' methods. Whatever strings the list holds are used as given.
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IS NULL test on Accounting_Entry_ID. This operator compares against nothing, so
    ''' String.Empty only fills the value argument, and there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Entry_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull method, with the same empty placeholder value and Decimal type
    ''' name.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Entry_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Same rules as the Accounting_Entry_ID Equals method, applied to Debit_Accounting_Account_ID
    ''' alone. Blank, non-numeric and zero inputs are skipped. To match either side of an entry, use
    ''' the paired method at the top of the class.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Debit_Accounting_Account_ID &gt; value. Zero is allowed, so "0" keeps every positive debit
    ''' account ID, and the string is passed without conversion.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the debit account column. A list with no entries is ignored, and a Nothing list
    ''' fails on Count.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Debit_Accounting_Account_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a test for rows whose debit account ID is null.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Debit_Accounting_Item_ID, skipped for blank, non-numeric or zero text. For
    ''' example, "3" adds Debit_Accounting_Item_ID = 3 as a decimal.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the debit item column. Zero is accepted, and the raw string is passed with
    ''' type name Decimal.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the debit item column. Each list entry is used as given, and only an empty list
    ''' is turned away.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Debit_Accounting_Item_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the debit item column. The empty string is a placeholder, not a search value.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Credit_Accounting_Account_ID with the usual numeric gate. "0" and "abc" add
    ''' nothing, while "15" adds the decimal 15.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the credit account column. Unlike Equals, it keeps zero, so "0" filters to
    ''' positive IDs.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the credit account column, ignored when the list has no entries.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Credit_Accounting_Account_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the credit account column. It needs no input and always adds one criterion.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Credit_Accounting_Item_ID. Zero is treated as "no filter" and skipped, like
    ''' every numeric Equals method here.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the credit item column, with the string passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the credit item column. A Nothing list throws on Count instead of being
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Credit_Accounting_Item_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the credit item column.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Credit_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on the amount column. Because any zero value is skipped, an amount of exactly 0
    ''' can't be matched this way, and "0.00" adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                ' CDbl("-0") is also zero, so negative zero is skipped too. Negative amounts such
                ' as "-5" pass and are matched as the decimal -5.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Amnt_NR &gt; value. "-5" passes IsNumeric and keeps amounts above -5, zero included. The
    ''' value string goes to AddCriteria unconverted.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the amount column. Amounts in the list are strings that are not checked with
    ''' IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Amnt_NR"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the amount column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Entry_DT through AddCriteria with type name DateTime. Unlike
    ''' SetWhere_Entry_DT_DateTrunc, no TruncDate flag is set, so the converted date, including any
    ''' time part, is the compared value.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' IsDate accepts exactly the text that CDate can convert, so the CDate call below does
            ' not throw for input that gets past this test.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Entry_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload. It forwards to the three-argument version with TruncDateField set to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Entry_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The choice depends on EndValue. When both values are dates it builds one BETWEEN criterion
    ''' from start to end. When only the start is a date (for example EndValue is empty, Nothing or
    ''' "n/a") it falls back to equality on the start date. A blank or non-date start adds nothing,
    ''' even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Range(StartValue As String, EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' IsDate(Nothing) returns False, so a missing EndValue goes to the ElseIf branch
            ' instead of raising an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Entry_DT"
                criteria1.value = CDate(StartValue)
                criteria1.Endvalue = CDate(EndValue)
                criteria1.op = GalriVik.DataqueryOps.BETWEEN
                ' In both branches TruncDate copies the caller's flag, which is True when the
                ' two-argument overload is used.
                criteria1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Entry_DT"
                criteria1.value = CDate(StartValue)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = TruncDateField
                ' DataType is set only in this equality branch. The BETWEEN branch above leaves it
                ' at whatever NewQueryCriteria returned.
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the equality fallback of SetWhere_Entry_DT_Range, except that
    ''' TruncDate is always True instead of coming from a parameter.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Entry_DT"
                criteria1.value = CDate(value)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = True
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The parameter is already a Date, so no parsing or blank check takes place and every call
    ''' adds an Entry_DT &gt; value criterion.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Entry_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Strictly-less-than on Entry_DT. Pairing it with GreaterThan gives an open range that
    ''' excludes both end points, unlike BETWEEN in the Range method.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Entry_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Entry_DT, with String.Empty in the value position and DateTime as the type
    ''' name.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_IsNull()
        m_DataQuery.AddCriteria("Entry_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Entry_DT_IsNotNull()
        m_DataQuery.AddCriteria("Entry_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Debit_Accounting_Dept_ID alone. Blank, non-numeric or zero text is skipped, and
    ''' accepted text is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the debit department column. The string is passed unconverted and zero is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the debit department column, ignored for a list with no entries.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Debit_Accounting_Dept_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the debit department column.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Credit_Accounting_Dept_ID with the same numeric and nonzero gate. "4" adds the
    ''' decimal 4, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the credit department column. "0" keeps all positive IDs.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the credit department column. Only an empty list is turned away, and a Nothing
    ''' list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Credit_Accounting_Dept_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the credit department column.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact equality on Mod_DT through AddCriteria, without a TruncDate flag. Text that IsDate
    ''' rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form. It passes True for TruncDateField to the full overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branching as the Entry_DT range on Mod_DT: BETWEEN when both ends are dates, equality
    ''' on the start when only the start is a date, and nothing when the start is blank or not a
    ''' date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Mod_DT"
                criteria1.value = CDate(StartValue)
                criteria1.Endvalue = CDate(EndValue)
                criteria1.op = GalriVik.DataqueryOps.BETWEEN
                criteria1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Mod_DT"
                criteria1.value = CDate(StartValue)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = TruncDateField
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT with TruncDate always True and DataType set to DateTime.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Mod_DT"
                criteria1.value = CDate(value)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = True
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so every call adds Mod_DT &gt; value with no validation step.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Mod_DT &lt; value, also unvalidated because the caller already supplies a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Text columns are only checked for null or whitespace-only input. The untrimmed value is what
    ''' gets passed on, so " abc" keeps its leading space in the comparison.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as an extra final argument. Every Contains, StartsWith, EndsWith and
    ''' EqualsNoCase method here does this, while the plain Equals methods leave it out.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on Mod_BY, built with the same trailing True argument as Contains.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Mod_BY_Equals, and differs from it only by the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a code. "C" gives Contains, "E" or empty gives Equals without the
    ''' trailing True, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with True.
    ''' Any other code, such as "X", adds nothing even when value is filled in.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Mod_BY. Unlike the single-value text methods, the list entries are not checked
    ''' for blank text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Mod_BY"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY, with String as the type name.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN. Whitespace-only input is skipped, while other text is passed exactly
    ''' as given, without trimming.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Activ_YN. For example, "Y" matches any value holding that letter.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN with the trailing True argument that the plain Equals method leaves
    ''' out.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Activ_YN, with the same codes and fall-through rules as
    ''' SetWhere_Mod_BY. An unknown code adds nothing, and a Nothing or empty code means plain
    ''' Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Activ_YN, skipped for a list with no entries.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Activ_YN"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Accounting_Desc_TX. This is the only text test that omits the trailing True
    ''' argument, besides the "E" branch of the code-driven method.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on the description. Blank input is ignored rather than matching every row.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on the description.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on the description.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the description with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven description filter. "SW" with "Rent" picks StartsWith, "E" picks plain Equals,
    ''' and "Z" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on the description, built through NewQueryCriteria with the list assigned to
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Accounting_Desc_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the description column.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Accounting_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Taxable_YN, applied only when value is not null or whitespace-only.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Taxable_YN.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on Taxable_YN.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Taxable_YN.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Taxable_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Taxable_YN filter following the same C, E, SW, EW and ENC table as the other
    ''' code-driven methods. Nothing or empty selects plain Equals.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Taxable_YN, ignored for a list with no entries.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Taxable_YN"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Taxable_YN.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_IsNull()
        m_DataQuery.AddCriteria("Taxable_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Taxable_YN_IsNotNull()
        m_DataQuery.AddCriteria("Taxable_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Accounting_Batch_ID. It must be numeric and nonzero, and it is converted with
    ''' CDec, so "8" gives Accounting_Batch_ID = 8.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Accounting_Batch_ID, with zero allowed and the raw string passed as the
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Accounting_Batch_ID. A Nothing list throws, and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Accounting_Batch_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Accounting_Batch_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Doc_TX is filtered as a number here: input must pass IsNumeric and be nonzero, and it is
    ''' passed as a decimal. Text such as "A12" therefore adds nothing.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Doc_TX", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Doc_TX under the same numeric gate. Zero is accepted, and the string goes
    ''' through unconverted.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Doc_TX", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Doc_TX. The list entries are not run through IsNumeric, so non-numeric text can
    ''' reach the criterion.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Doc_TX"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Doc_TX, with Decimal as the type name.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_IsNull()
        m_DataQuery.AddCriteria("Doc_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Doc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Doc_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Source. Only null and whitespace-only input are skipped.
    ''' </summary>
    Public Sub SetWhere_Source_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Source.
    ''' </summary>
    Public Sub SetWhere_Source_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on Source.
    ''' </summary>
    Public Sub SetWhere_Source_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Source.
    ''' </summary>
    Public Sub SetWhere_Source_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Source with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Source_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Source filter. For example, ("POS", "C") adds a Contains criterion, and ("POS",
    ''' "Q") adds none.
    ''' </summary>
    Public Sub SetWhere_Source(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Source", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Source, ignored when the list has no entries.
    ''' </summary>
    Public Sub SetWhere_Source_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Source"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Source.
    ''' </summary>
    Public Sub SetWhere_Source_IsNull()
        m_DataQuery.AddCriteria("Source", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Source_IsNotNull()
        m_DataQuery.AddCriteria("Source", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on Imported_YN, with the value passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Imported_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Imported_YN filter with the shared option table. Blank value text adds nothing,
    ''' whatever code is given.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Imported_YN"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Imported_YN.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact equality on Import_DT with no truncation flag. Text that is not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Import_DT_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Import_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form of the Import_DT range, with TruncDateField defaulting to True.
    ''' </summary>
    Public Sub SetWhere_Import_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Import_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Import_DT version of the range builder. Valid start and end give BETWEEN, a valid start
    ''' alone gives equality, and an invalid or blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Import_DT_Range(StartValue As String, EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Import_DT"
                criteria1.value = CDate(StartValue)
                criteria1.Endvalue = CDate(EndValue)
                criteria1.op = GalriVik.DataqueryOps.BETWEEN
                criteria1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Import_DT"
                criteria1.value = CDate(StartValue)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = TruncDateField
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Import_DT with TruncDate forced to True and DataType set to DateTime.
    ''' </summary>
    Public Sub SetWhere_Import_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Import_DT"
                criteria1.value = CDate(value)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = True
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Import_DT &gt; value with no validation, because value is already a Date.
    ''' </summary>
    Public Sub SetWhere_Import_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Import_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Import_DT &lt; value, unvalidated for the same reason.
    ''' </summary>
    Public Sub SetWhere_Import_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Import_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Import_DT.
    ''' </summary>
    Public Sub SetWhere_Import_DT_IsNull()
        m_DataQuery.AddCriteria("Import_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Import_DT_IsNotNull()
        m_DataQuery.AddCriteria("Import_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact equality on Batch_DT through AddCriteria. No TruncDate flag is set.
    ''' </summary>
    Public Sub SetWhere_Batch_DT_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Batch_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument Batch_DT range, which passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Batch_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Batch_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Batch_DT version of the range builder, with the same three outcomes as the other date
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Batch_DT_Range(StartValue As String, EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Batch_DT"
                criteria1.value = CDate(StartValue)
                criteria1.Endvalue = CDate(EndValue)
                criteria1.op = GalriVik.DataqueryOps.BETWEEN
                criteria1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Batch_DT"
                criteria1.value = CDate(StartValue)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = TruncDateField
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Batch_DT with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Batch_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If IsDate(value) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                criteria1.colname = "Batch_DT"
                criteria1.value = CDate(value)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = True
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Batch_DT &gt; value. Every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Batch_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Batch_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Batch_DT &lt; value. Every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Batch_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Batch_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Batch_DT.
    ''' </summary>
    Public Sub SetWhere_Batch_DT_IsNull()
        m_DataQuery.AddCriteria("Batch_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Batch_DT_IsNotNull()
        m_DataQuery.AddCriteria("Batch_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Accounting_Link_ID is handled as a String column, unlike the numeric _ID columns, so text
    ''' such as "AB-12" is accepted and no zero check applies.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Accounting_Link_ID with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven Accounting_Link_ID filter using the same option table as the other text columns.
    ''' Codes outside C, E, SW, EW and ENC add nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN filter on Accounting_Link_ID. Entries are used as given, and only a list with no entries
    ''' is skipped.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            criteria1.colname = "Accounting_Link_ID"
            criteria1.op = GalriVik.DataqueryOps.InQuery
            criteria1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Accounting_Link_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null test on Accounting_Link_ID. Like the other IsNull and IsNotNull methods, it takes
    ''' no input and always adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

End Class
