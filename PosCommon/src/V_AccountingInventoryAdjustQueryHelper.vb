' Turns caller-supplied text into filter criteria on debit, credit, department, batch, amount,
' import-flag and description columns by passing each one to AddCriteria on the inherited
' m_DataQuery. Numeric columns (the account, department and batch IDs and Amnt_NR) get Equals,
' GreaterThan and IsNull setters. Text columns get Equals, Contains, StartsWith, EndsWith,
' EqualsNoCase, a dispatcher keyed by an option code, and IsNull. Each setter checks its input
' first and returns quietly, adding nothing, when the value is Nothing, blank or, for numeric
' columns, not numeric. The only state any method touches is m_DataQuery, so callers may combine
' setters freely on one instance.
Imports GalriVik
''' <summary>
''' The class declares no fields of its own, so every setter writes into the single m_DataQuery
''' inherited from BaseQueryHelper, and criteria reach AddCriteria in the order the setters are
''' called.
''' </summary>
Public Class V_AccountingInventoryAdjustQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The guards run in a fixed order. Nothing is tested before Trim so Trim is never called on a
    ''' null reference. IsNumeric runs before the comparison with 0, which converts the string to a
    ''' number at run time and would throw on text such as "abc".
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(value As String)
        If value Is Nothing Then Exit Sub
        ' Trim is used only for the blank test; the untrimmed string is what goes on to IsNumeric
        ' and the Decimal conversion.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' The string is compared numerically, so "0", "0.00" and "-0" are all skipped; zero
        ' therefore means no filter, and an ID of zero cannot be searched for through this setter.
        If value = 0 Then Exit Sub 'ignore 0
        ' Unlike the GreaterThan setter, this converts the value to Decimal first, so "42" reaches
        ' AddCriteria as the number 42 rather than the text "42".
        MyBase.m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' There is no zero guard here: "0" passes every check and adds a greater-than-0 criterion. The
    ''' string is forwarded unconverted, with only the "Decimal" type name describing it.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Takes no input. String.Empty fills the value slot because the IsNull operator has no
    ''' operand, and "Decimal" matches the type name used by this column's other setters.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Uses the same guard chain as the debit account setter. For example, "  " stops at the blank
    ''' check, "7a" at IsNumeric, "0" at the zero check, and "7" adds Credit_Accounting_Account_ID
    ''' equals 7.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If value = 0 Then Exit Sub 'ignore 0
        MyBase.m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Only numeric form is checked, not sign or range, so a value such as "-5" is accepted and
    ''' forwarded as the text "-5".
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds a null test on the credit account column; it is independent of, and can be combined
    ''' with, the Equals and GreaterThan setters.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Because zero is treated as not set, rows whose Amnt_NR is exactly 0 cannot be selected here.
    ''' The IsNull setter selects missing amounts, not zero ones.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If value = 0 Then Exit Sub 'ignore 0
        ' Fractional input survives the conversion: "12.50" becomes the Decimal 12.5 before being
        ' passed on.
        MyBase.m_DataQuery.AddCriteria("Amnt_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Fractional thresholds pass IsNumeric, so "12.5" is accepted and forwarded as the string
    ''' "12.5" under the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Selects rows with no Amnt_NR at all; it takes no argument, so it is never skipped.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        MyBase.m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Batch ID follows the same rule as the other ID columns: "0" adds no criterion, so the batch
    ''' column stays unfiltered.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If value = 0 Then Exit Sub 'ignore 0
        MyBase.m_DataQuery.AddCriteria("Accounting_Batch_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero is allowed here, so "0" yields Accounting_Batch_ID greater than 0, which differs from
    ''' the Equals setter, where "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Text setters check only for Nothing and blank. Surrounding spaces are not stripped from what
    ''' is forwarded, so " Y" is passed with its leading space, while "   " alone is ignored.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass a trailing True to AddCriteria, the same flag
    ''' that sets EqualsNoCase apart from Equals.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Imported_YN_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Imported_YN_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' This is identical to the Equals setter except for the trailing True argument; that flag is
    ''' the only thing that tells the two operations apart.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Maps a short option code to one operation: "C" Contains, "E" Equals, "SW" StartsWith, "EW"
    ''' EndsWith, "ENC" EqualsNoCase. Any other code matches no Case and adds nothing, without
    ''' raising an error.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
            ' Select Case takes the first matching Case. An empty QueryOption therefore selects
            ' this plain Equals branch without the True flag, and so does Nothing, which Visual
            ' Basic string comparison treats as equal to "".
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Uses the "String" type name, consistent with the other Imported_YN setters.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Credit_Account_TX is matched as text, not as a number, so "0100" and "100" are forwarded as
    ''' different values.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' The value is sent exactly as given with the Contains operator; a caller that wants trimmed
    ''' text must trim it before calling.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Credit_Account_TX_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Account_TX_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Account_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the Imported_YN dispatcher. The value is checked once, before
    ''' the Select Case, so blank text adds nothing whatever the code is.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    Public Sub SetWhere_Credit_Account_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Equals is the only Credit_Name_TX text operation that omits the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes are compared exactly as written, so " C" or "SW " with padding match no Case
    ''' and add no criterion.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Takes no value; the criterion is added even if other Credit_Name_TX setters have already
    ''' been called on this instance.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Debit_Account_TX gets the same six text operations as the credit side, under its own column
    ''' name.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Debit_Account_TX_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Debit_Account_TX_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Account_TX_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example, SetWhere_Debit_Account_TX("4000", "SW") hands AddCriteria the same arguments as
    ''' SetWhere_Debit_Account_TX_StartsWith("4000").
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    Public Sub SetWhere_Debit_Account_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Nothing and whitespace-only names are ignored; any other text, including a single character,
    ''' is forwarded.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' "EW" routes to EndsWith and "ENC" to the Equals call carrying True. A code in another case,
    ''' such as "c", reaches the Contains branch only if the project compares strings
    ''' case-insensitively.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Adds a null test on Debit_Name_TX with the "String" type name and an empty value.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' "3" and "3.0" both convert to the Decimal 3, while "0.0" is dropped by the zero check
    ''' because it compares numerically equal to 0.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If value = 0 Then Exit Sub 'ignore 0
        MyBase.m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Department thresholds are forwarded as the original text, so "05" is sent as "05", not as 5.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Uses the same guards and zero rule as the debit department setter, applied to
    ''' Credit_Accounting_Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If value = 0 Then Exit Sub 'ignore 0
        MyBase.m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        MyBase.m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Department text columns are separate from the department ID columns, so filtering
    ''' Debit_Dept_TX adds nothing on Debit_Accounting_Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' If the option code is unknown, the call returns without adding anything, so no error reveals
    ''' a mistyped code.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors the Debit_Dept_TX setters for the credit side; the only difference is the column
    ''' name passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' An empty option code gives a plain Equals on Credit_Dept_TX without the True flag, the same
    ''' as passing "E".
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Accounting_Desc_TX uses the same guards as the other text columns: Nothing or
    ''' whitespace-only input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Equals(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on the description passes True, so its matching follows the same flag as
    ''' EqualsNoCase rather than plain Equals.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Contains(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_StartsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_EndsWith(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' This is the last of the option-code dispatchers; like the others, it checks the value once
    ''' and then adds exactly one criterion, or none for an unrecognized code.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX(value As String, QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Select Case QueryOption
            Case "C"
                MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.Contains, True)
            Case "E", ""
                MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals)
            Case "SW"
                MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            Case "EW"
                MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            Case "ENC", ""
                MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End Select
    End Sub
    ''' <summary>
    ''' Adds a null test on the description column; like every IsNull setter here, it has no guard
    ''' and always calls AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Accounting_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
End Class
