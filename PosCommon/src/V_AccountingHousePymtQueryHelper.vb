''' <summary>
''' Turns loose, string-typed filter input into query criteria for a fixed set of accounting payment
''' columns. Each criterion goes to the inherited m_DataQuery through AddCriteria, with the column
''' name, a type name ("Decimal" or "String") and a GalriVik.DataqueryOps operator. Numeric columns
''' offer Equals, GreaterThan, IN_List, IsNull and IsNotNull; text columns add Contains, StartsWith,
''' EndsWith, EqualsNoCase and a dispatcher that picks one of these from a short option code.
''' Methods that take a value return silently, leaving the query untouched, when the input is
''' Nothing, blank after trimming or, for numeric columns, not numeric, so callers can pass raw form
''' fields straight in. The IN_List methods work differently: they build a criteria object from
''' DataQuery.NewQueryCriteria and fill in its column, operator and value list, and no method keeps
''' state of its own.
''' </summary>
Public Class V_AccountingHousePymtQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Where Methods"

#Region "Credit_Accounting_Item_ID column"
    '****************************************
    'Where Method for the Credit_Accounting_Item_ID column
    '****************************************
    Public Sub SetWhere_Credit_Accounting_Item_ID_Equals(ByVal value As String)

        ' The guards run in a fixed order because each relies on the one before it: the Nothing
        ' test has to come first, since value.Trim on Nothing would throw.
        If value Is Nothing Then Exit Sub
        ' Whitespace-only input such as "   " counts as no filter, but only the test uses the
        ' trimmed text; the untrimmed value goes on to IsNumeric and CDec.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        ' Zero is treated as no selection, so "0" or "0.00" adds nothing, while "12" gets here and
        ' CDec converts it to 12D before it is handed over as a "Decimal" equality criterion.
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, this has no zero check, so "0" yields a greater-than-0 criterion.
    ''' The text is passed unconverted alongside the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        ' Negative input such as "-5" passes IsNumeric and is handed over as the string "-5".
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Needs a non-Nothing list, because Count is read without a check; an empty list skips the
    ''' whole body.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from DataQuery.NewQueryCriteria, not from
            ' m_DataQuery.AddCriteria, and its fields are set one at a time below.
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Credit_Accounting_Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The entries are assigned as the strings the caller gave. None is checked with
            ' IsNumeric or converted with CDec, unlike on the single-value Equals path.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Takes no argument, so there is no input to reject; each call hands an IS NULL test on this
    ''' column to m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull call above; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Amnt_NR column"
    '****************************************
    'Where Method for the Amnt_NR column
    '****************************************
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)

        ' Same guard order as the Credit_Accounting_Item_ID Equals method: Nothing, then blank,
        ' then IsNumeric, then zero.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        ' An amount of "0" or "0.0" adds no criterion, so an exact-zero amount can't be asked for
        ' through this method; "25.50" becomes 25.50D.
        m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' A fractional bound such as "10.5" passes IsNumeric and goes through as the text "10.5", not
    ''' as a converted number.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' With values holding "1" and "2", the criteria gets column "Amnt_NR", the InQuery operator
    ''' and that two-item list.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Amnt_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional: there is no input to validate, and the column name and operator alone make up
    ''' the test.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Pairs with the IsNull method above, with the opposite operator.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Debit_Accounting_Dept_ID column"
    '****************************************
    'Where Method for the Debit_Accounting_Dept_ID column
    '****************************************
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)

        ' Same Nothing-then-blank guard pair as the other numeric Equals methods; the order
        ' matters because Trim needs a non-Nothing string.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        ' A numeric string beyond the Decimal range, such as forty 9s, passes IsNumeric and CDbl
        ' but makes CDec throw OverflowException, which this method does not catch.
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than filter with no zero guard; a value like "3" becomes a "Decimal" criterion
    ''' carrying the text "3".
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; a Nothing list throws on Count before anything else runs.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Debit_Accounting_Dept_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' List entries are taken as given, so a blank or non-numeric entry is not filtered out
            ' here.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' No guards are needed, because there is no caller value to check.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Opposite of the IsNull method above for this column.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Accounting_List_TX column"
    '****************************************
    'Where Method for the Accounting_List_TX column
    '****************************************

    Public Sub SetWhere_Accounting_List_TX_Equals(ByVal value As String)
        ' Text columns skip only the numeric and zero checks. The Nothing and blank guards stay,
        ' so "  " adds nothing, while " x " passes with its spaces kept.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' No fifth argument is passed, which keeps this equality case-sensitive, unlike
        ' EqualsNoCase, which passes True.
        m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Passes True as the extra AddCriteria argument, the same flag the dispatcher's comments mark
    ''' as case-insensitive.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Prefix match with the same True flag; "AB" as value asks for text beginning with AB.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' Suffix match; the value is not trimmed, so a trailing space in the input becomes part of the
    ''' suffix sought.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Same operator as the Equals method; only the trailing True differs, so the two methods
    ''' produce different criteria for the same input.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' An unrecognised QueryOption such as "X" falls through every branch and adds no criterion,
    ''' without raising an error.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' In VB a Nothing string compares equal to String.Empty, so passing Nothing as QueryOption
        ' lands in the second branch and gives a case-sensitive equality match.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Text entries go into StaticInValues unchanged; none is trimmed or dropped, so a list holding
    ''' only "" still counts as non-empty.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Accounting_List_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The whole list becomes the IN set for this column; its order and any duplicates are
            ' kept as the caller supplied them.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Always hands over an IS NULL test, with "String" as the type name.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_List_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same as the IsNull method above, with the opposite operator.
    ''' </summary>
    Public Sub SetWhere_Accounting_List_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_List_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Accounting_Batch_ID column"
    '****************************************
    'Where Method for the Accounting_Batch_ID column
    '****************************************
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Accounting_Batch_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub


    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Imported_YN column"
    '****************************************
    'Where Method for the Imported_YN column
    '****************************************

    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted here, not just a fixed set of values; whether it matches
        ' anything is left to the query.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive equality, because no flag is passed, so "y" and "Y" become different
        ' criteria.
        m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Substring search on this column, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Prefix search with the True flag; blank input was already rejected above.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' Suffix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equality with the True flag; pick this over the Equals method when letter case in the input
    ''' should not matter.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Codes are tested in this order: C, E or empty, SW, EW, then ENC. The first branch that
    ''' matches decides, so an empty QueryOption always gives case-sensitive equality.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' With value "Y" and QueryOption "ENC", the chain passes C, E, SW and EW and adds _Equals
        ' with the True flag.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list construction as on the other columns; needs a non-Nothing list, and an empty
    ''' one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Imported_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test on this column.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test on this column.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Credit_Item_TX column"
    '****************************************
    'Where Method for the Credit_Item_TX column
    '****************************************

    Public Sub SetWhere_Credit_Item_TX_Equals(ByVal value As String)
        ' The value is checked only for Nothing and blankness; its content and length are not
        ' checked.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive equality on the untrimmed value.
        m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' StartsWith search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' EndsWith search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equality with the True flag, in contrast to the flagless Equals method above.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' The value guards run before the option is read, so a blank value adds nothing whatever code
    ''' is given.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' For "SW" with value "AB", the first two tests fail and the third branch adds a
        ' STARTSWITH criterion with the True flag.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list returns without building a criteria object.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Credit_Item_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The caller's strings are assigned as given, with no trimming or blank filtering.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Takes no input, so it always yields an IS NULL criterion.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Item_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The IS NOT NULL counterpart of the method above.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Item_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Credit_Item_Name_TX column"
    '****************************************
    'Where Method for the Credit_Item_Name_TX column
    '****************************************

    Public Sub SetWhere_Credit_Item_Name_TX_Equals(ByVal value As String)
        ' The guard pair runs first so that Trim never sees Nothing; blank text means no filter.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive equality; use EqualsNoCase to ignore letter case.
        m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' The True flag is passed, as on every Contains method.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Prefix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' Suffix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Same operator as Equals, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Codes are compared exactly, so a code with extra spaces, such as " C", matches no branch and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Empty or Nothing QueryOption reaches the second branch before the ENC test is made.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criteria object from the given list; the empty-list check is the only
    ''' guard.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Credit_Item_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' No entry is checked, so a blank string in the list goes through.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Cust_ID column"
    '****************************************
    'Where Method for the Cust_ID column
    '****************************************
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)

        ' Customer IDs use the numeric guard chain: Nothing, blank, non-numeric and zero all leave
        ' the query unchanged.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        ' "42" becomes 42D here; "0" was rejected just above, so it never reaches this line.
        m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' No zero guard, so "0" gives a greater-than-0 criterion.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        ' The text is handed over unconverted, with "Decimal" as the type name.
        m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Needs a non-Nothing list; an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Cust_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' List entries are not checked with IsNumeric, unlike on the Equals path for this
            ' column.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' No input, so the IS NULL criterion is always produced.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull method above.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Cust_Accounting_Link_ID column"
    '****************************************
    'Where Method for the Cust_Accounting_Link_ID column
    '****************************************

    Public Sub SetWhere_Cust_Accounting_Link_ID_Equals(ByVal value As String)
        ' Though named as an ID, this column is filtered as "String", so there is no IsNumeric or
        ' zero guard: "0" is a valid equality value here, unlike on Cust_ID.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive equality on the exact text given.
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Prefix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' Suffix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption the same way as the other text columns; an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' "EW" fails the first three tests and reaches the ENDSWITH branch.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Text IN list; an empty list returns early, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Cust_Accounting_Link_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are passed as the caller's strings, with no conversion.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test, typed "String".
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test, typed "String".
    ''' </summary>
    Public Sub SetWhere_Cust_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Accounting_Link_ID column"
    '****************************************
    'Where Method for the Accounting_Link_ID column
    '****************************************

    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' A text-typed ID column, so leading zeros and letters in the value are kept rather than
        ' rejected by IsNumeric.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive equality.
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Prefix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' Suffix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' A blank value ends the method before any option code is looked at.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' "C" is tested first, so it always wins for that code.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An InQuery criteria object is built only when the list has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Accounting_Link_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are assigned without trimming.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Terms_Accounting_Link_ID column"
    '****************************************
    'Where Method for the Terms_Accounting_Link_ID column
    '****************************************

    Public Sub SetWhere_Terms_Accounting_Link_ID_Equals(ByVal value As String)
        ' Text column: only the Nothing and blank guards apply, so "0" is accepted.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive equality.
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Prefix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' Suffix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' With QueryOption "E" and value "T1", the second branch adds a flagless _Equals criterion.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Codes other than the five listed fall through and leave the query unchanged.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list does nothing.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Terms_Accounting_Link_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Always yields an IS NULL criterion.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always yields an IS NOT NULL criterion.
    ''' </summary>
    Public Sub SetWhere_Terms_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "LinkTo_Vendor_ID column"
    '****************************************
    'Where Method for the LinkTo_Vendor_ID column
    '****************************************
    Public Sub SetWhere_LinkTo_Vendor_ID_Equals(ByVal value As String)

        ' Numeric guard chain again: Nothing, then blank, then IsNumeric, then zero.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        ' "7" becomes 7D; "0" never reaches here, so vendor ID 0 can't be asked for by equality.
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than filter; "0" is allowed here, unlike in Equals.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        ' The raw text is passed, with the "Decimal" type name.
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Builds an InQuery criteria object when the list is non-empty.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "LinkTo_Vendor_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Store_ID column"
    '****************************************
    'Where Method for the Store_ID column
    '****************************************
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        ' Store IDs follow the same four-step guard as the other numeric columns.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        ' "3" becomes 3D; "-3" passes every guard too, since only exact zero is skipped.
        m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' No zero guard in this variant.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        ' The text is handed over unconverted, with the "Decimal" type name.
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; entries are not checked.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Store_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "InvoiceNo_TX column"
    '****************************************
    'Where Method for the InvoiceNo_TX column
    '****************************************

    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        ' Invoice numbers are text here, so "00123" keeps its leading zeros instead of becoming
        ' 123, as it would through CDec on a numeric column.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Case-sensitive equality on the exact text.
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Contains search with the True flag.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Prefix search with the True flag; "INV" asks for invoice numbers starting with those
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
    End Sub

    ''' <summary>
    ''' Suffix search with the True flag.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Value guards first, then the option chain; a non-blank value with an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Empty QueryOption gives case-sensitive equality through the second branch.
        If QueryOption = "C" Then
            'CONTAINS - CaseINSensitive
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            'EQUALS - CaseSENSITIVE
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            '"Starts With" - CaseINSensitive
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            '"Ends With" - CaseINSensitive
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            '"Equals No Case" - CaseINSensitive
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list returns without building criteria.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "InvoiceNo_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are assigned as given, keeping leading zeros and spaces.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Sale_Dtl_ID column"
    '****************************************
    'Where Method for the Sale_Dtl_ID column
    '****************************************
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)

        ' Sale detail IDs use the numeric guards; Nothing and blank are rejected before IsNumeric
        ' runs.
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        'If it's Zero, exit
        If CDbl(value) = 0 Then Return
        ' "1001" becomes 1001D; "0.0" was dropped by the zero check before this line.
        m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Greater-than filter with no zero guard.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        'If it's Not a number, exit
        If IsNumeric(value) = False Then Exit Sub
        ' The raw text goes through with the "Decimal" type name.
        m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Needs a non-Nothing list; an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            Dim qc = DataQuery.NewQueryCriteria
            qc.colname = "Sale_Dtl_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not checked with IsNumeric or converted.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional IS NULL test.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IS NOT NULL test; its shape is the same as on every other column.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#End Region

End Class
