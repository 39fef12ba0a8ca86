' Builds the filter conditions for a query by turning loosely typed caller input into criteria on
' the inherited data query object, one column and one comparison per method. Most methods check
' their input first and add nothing when it is Nothing, blank or doesn't parse, and numeric
' equality also skips zero, so raw form text can be passed straight in. Simple comparisons go
' through AddCriteria with a column name, value, type name and operator. Between, date-truncated
' and IN-list conditions instead take a criterion from NewQueryCriteria and set its fields
' directly. Every call adds to the same inherited query object, and nothing here removes or
' replaces a condition once it is added.
Imports GalriVik
''' <summary>
''' Declares no fields of its own; all state is the inherited m_DataQuery field and DataQuery
''' property, so every condition set through one instance lands on that one inherited query object.
''' </summary>
Public Class CashierTimeQueryHelper
    Inherits BaseQueryHelper

#Region "Column=Cashier_Time_ID"

    ''' <summary>
    ''' Adds an equality test only for numeric, non-zero text; Nothing, blank or non-numeric input
    ''' returns without touching the query. Example: "42" passes every check and becomes the Decimal
    ''' 42, while "4x" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_Equals(ByVal value As String)
        ' The Nothing check has to come first because the next line calls Trim on the value.
        If value Is Nothing Then Exit Sub
        ' OrElse stops at the first true test. value = 0 compares the text against a number by
        ' converting it, so "0", " 0 " and "0.0" all count as zero and add no filter.
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then Exit Sub
        ' CType converts the text to a Decimal before it is handed over. The GreaterThan method
        ' below passes the raw string instead.
        Me.m_DataQuery.AddCriteria("Cashier_Time_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is allowed here, so "0" produces a greater-than-zero condition. The text
    ''' itself is passed as the value, with "Decimal" given as its type name.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Cashier_Time_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IN condition over the given strings without checking that each one is numeric. An
    ''' empty list adds nothing. values must not be Nothing, because Count is read before any other
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            ' Uses the DataQuery property rather than the m_DataQuery field used elsewhere. The
            ' criterion is not passed anywhere after its fields are set, so the column, operator
            ' and list assigned below are all it carries from this method.
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Cashier_Time_ID"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds the criterion unconditionally, with String.Empty as its value and
    ''' the column's usual "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cashier_Time_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Neither this method nor IsNull checks for the other, so calling both on the same column adds
    ''' both conditions.
    ''' </summary>
    Public Sub SetWhere_Cashier_Time_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cashier_Time_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Store_ID"

    ''' <summary>
    ''' Applies the same checks as Cashier_Time_ID: Nothing, blank, non-numeric and zero text are
    ''' ignored, so this method can't filter for a store id of zero.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        ' Example: "007" passes IsNumeric, is not zero, and becomes the Decimal 7 on the next
        ' line.
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Example: "-5" passes IsNumeric and is added as the string "-5" with the GreaterThan
    ''' operator. A blank value returns early without adding anything.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The strings go into StaticInValues exactly as given, with no trimming or numeric check. An
    ''' empty list adds nothing, and Nothing fails at Count.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Store_ID"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Added unconditionally. Store_ID keeps the "Decimal" type name even though no value is
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Pairs with IsNull. Each call adds its own criterion regardless of what is already on the
    ''' query.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Emp_ID"

    ''' <summary>
    ''' Same pattern as the other id columns: the text must be non-blank, numeric and non-zero
    ''' before a Decimal equality is added for Emp_ID.
    ''' </summary>
    Public Sub SetWhere_Emp_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        ' A value such as "1e3" passes IsNumeric, so CType turns it into the Decimal 1000 for the
        ' comparison.
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Emp_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' There is no zero rule here, and the value stays a string. A value that is Nothing or only
    ''' spaces returns early.
    ''' </summary>
    Public Sub SetWhere_Emp_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Emp_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Count is read before anything else, so a Nothing list is not allowed. An empty list leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Emp_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Emp_ID"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test for Emp_ID with no input checks.
    ''' </summary>
    Public Sub SetWhere_Emp_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Emp_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds the not-null test for Emp_ID. It is independent of any equality or IN condition already
    ''' added for the column.
    ''' </summary>
    Public Sub SetWhere_Emp_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Emp_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Login_DT"

    ''' <summary>
    ''' Dates are checked with IsDate instead of IsNumeric, and there is no zero rule. The parsed
    ''' Date is passed with type "DateTime" and no truncation flag, unlike DateTrunc below.
    ''' </summary>
    Public Sub SetWhere_Login_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Login_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Convenience overload that always asks for truncation by passing True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Login_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Login_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Chooses among three outcomes. If the start is Nothing, blank or not a date, nothing is
    ''' added. If both ends parse, a Between criterion is set. If only the start parses, it falls
    ''' back to an equality on the start date. TruncDateField is copied onto whichever criterion is
    ''' created.
    ''' </summary>
    Public Sub SetWhere_Login_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Only StartValue is checked for Nothing. EndValue can be Nothing here, because IsDate of
        ' Nothing is False and the code moves on to the ElseIf branch.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Example: a valid start and a valid end give one Between criterion, with value
            ' holding the start and Endvalue holding the end.
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Login_DT"
            dq.value = CType(StartValue, Date)
            dq.Endvalue = CType(EndValue, Date)
            dq.op = DataqueryOps.Between
            dq.TruncDate = TruncDateField
            Exit Sub
        ElseIf IsDate(StartValue) Then
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Login_DT"
            dq.value = CType(StartValue, Date)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = TruncDateField
            dq.DataType = "DateTime"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Gives the same result as the single-date branch of Range with truncation on: an equality on
    ''' the parsed date with TruncDate set to True and type "DateTime".
    ''' </summary>
    Public Sub SetWhere_Login_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        dq.colname = "Login_DT"
        dq.value = CType(value, Date)
        dq.op = DataqueryOps._Equals
        dq.TruncDate = True
        dq.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so no parsing or blank check is done. A Nothing argument arrives as the
    ''' Date default value and is still added.
    ''' </summary>
    Public Sub SetWhere_Login_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Login_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like GreaterThan, this adds its criterion unconditionally using the Date exactly as passed.
    ''' </summary>
    Public Sub SetWhere_Login_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Login_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Login_DT with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Login_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Login_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Login_DT with no input needed.
    ''' </summary>
    Public Sub SetWhere_Login_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Login_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=LogOut_DT"

    ''' <summary>
    ''' Same rules as Login_DT Equals, applied to LogOut_DT: Nothing, blank or unparseable text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("LogOut_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_LogOut_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Example: a start that parses and an end of "abc" gives an equality on the start date, not a
    ''' range. A start of "abc" adds nothing, even if the end parses.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Both ends must parse for a Between criterion. No check is made that the start comes
        ' before the end.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "LogOut_DT"
            dq.value = CType(StartValue, Date)
            dq.Endvalue = CType(EndValue, Date)
            dq.op = DataqueryOps.Between
            dq.TruncDate = TruncDateField
            Exit Sub
        ElseIf IsDate(StartValue) Then
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "LogOut_DT"
            dq.value = CType(StartValue, Date)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = TruncDateField
            dq.DataType = "DateTime"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whereas the Range overloads let the caller choose through TruncDateField.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        dq.colname = "LogOut_DT"
        dq.value = CType(value, Date)
        dq.op = DataqueryOps._Equals
        dq.TruncDate = True
        dq.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' No validation; the Date goes straight to AddCriteria with the GreaterThan operator.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("LogOut_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Calling both GreaterThan and LessThan adds two separate criteria. The code builds no single
    ''' range from them.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("LogOut_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on LogOut_DT with no input needed.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_IsNull()
        Me.m_DataQuery.AddCriteria("LogOut_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on LogOut_DT with no input needed.
    ''' </summary>
    Public Sub SetWhere_LogOut_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("LogOut_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Reg_No_NR"

    ''' <summary>
    ''' Numeric equality with the same Nothing, blank, non-numeric and zero checks as the id
    ''' columns, so "0" cannot be used as a filter here.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse value = 0 Then Exit Sub
        Me.m_DataQuery.AddCriteria("Reg_No_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The raw text is passed with type "Decimal", and zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Reg_No_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN condition with the values passed through unchanged. An empty list adds nothing, and the
    ''' list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Reg_No_NR"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Reg_No_NR with no input needed.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Reg_No_NR with no input needed.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Creat_DT"

    ''' <summary>
    ''' Date equality on Creat_DT without truncation, added only when the text parses as a date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same three outcomes as the other Range methods: nothing added, Between, or an
    ''' equality on the start alone.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Neither end is trimmed before IsDate, so the check decides on the text exactly as
        ' passed.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Creat_DT"
            dq.value = CType(StartValue, Date)
            dq.Endvalue = CType(EndValue, Date)
            dq.op = DataqueryOps.Between
            dq.TruncDate = TruncDateField
            Exit Sub
        ElseIf IsDate(StartValue) Then
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Creat_DT"
            dq.value = CType(StartValue, Date)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = TruncDateField
            dq.DataType = "DateTime"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Sets up the same criterion as the single-date branch of Range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        dq.colname = "Creat_DT"
        dq.value = CType(value, Date)
        dq.op = DataqueryOps._Equals
        dq.TruncDate = True
        dq.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Adds the Date unchecked, including the Date default if Nothing was passed.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds the Date unchecked with the LessThan operator.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Creat_DT with no input needed.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Creat_DT with no input needed.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Creat_BY"

    ''' <summary>
    ''' For text columns, the only checks are Nothing and blank. The value is not trimmed before it
    ''' is passed, so "  abc " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes an extra True argument that the plain Equals call leaves out. Contains, StartsWith,
    ''' EndsWith and EqualsNoCase all pass it.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Same checks as Contains, but with the StartsWith operator and the same extra True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Same checks as Contains, but with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from Equals only by the extra True argument; the operator is still _Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Picks the operator from a short option code and adds at most one criterion. An unrecognized
    ''' code such as "X" adds nothing. A blank value returns before the code is even looked at.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "C" maps to a Contains test that passes the extra True argument.
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            Exit Sub
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            Exit Sub
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Exit Sub
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Exit Sub
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Creat_BY. The strings are used as given, so entries that differ only in
    ''' spacing count as different values.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Creat_BY"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Uses the "String" type name because Creat_BY is a text column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Creat_BY with no input needed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Mod_DT"

    ''' <summary>
    ''' Date equality on Mod_DT, added only for parseable text, with no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is required. A Nothing or invalid EndValue turns the range into an equality
    ''' on the start date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' Example: both values parse, so a Between criterion is built with TruncDate taken from
        ' the caller.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Mod_DT"
            dq.value = CType(StartValue, Date)
            dq.Endvalue = CType(EndValue, Date)
            dq.op = DataqueryOps.Between
            dq.TruncDate = TruncDateField
            Exit Sub
        ElseIf IsDate(StartValue) Then
            Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            dq.colname = "Mod_DT"
            dq.value = CType(StartValue, Date)
            dq.op = DataqueryOps._Equals
            dq.TruncDate = TruncDateField
            dq.DataType = "DateTime"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Always sets TruncDate to True on a Mod_DT equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Exit Sub
        Dim dq As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
        dq.colname = "Mod_DT"
        dq.value = CType(value, Date)
        dq.op = DataqueryOps._Equals
        dq.TruncDate = True
        dq.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' No checks are made; the Date is passed as it is.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No checks are made; the Date is passed as it is.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Mod_DT with no input needed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Mod_DT with no input needed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Mod_BY"

    ''' <summary>
    ''' Plain equality on Mod_BY without the extra flag. Only Nothing and blank input are rejected.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith test with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith test with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Equals; only the extra True argument differs.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("smith", "SW") adds a StartsWith criterion, ("smith", Nothing) adds a plain
    ''' equality, and ("smith", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            Exit Sub
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            Exit Sub
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Exit Sub
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Exit Sub
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Values go into the IN list unchanged. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Mod_BY"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Mod_BY with no input needed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Mod_BY with no input needed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Activ_YN"

    ''' <summary>
    ''' Treated as free text: any non-blank value is accepted for the equality, with no check
    ''' against a fixed set of codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith test with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith test with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Equality that passes the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option codes as the other text columns; a blank value or an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' "C" maps to Contains with the extra flag.
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            Exit Sub
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            Exit Sub
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Exit Sub
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Exit Sub
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' IN list on Activ_YN. Each string is passed as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Activ_YN"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Activ_YN with no input needed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Activ_YN with no input needed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Column=Store_Number_TX"

    ''' <summary>
    ''' Kept as text, unlike the numeric Store_ID, so "007" is compared as the string "007" rather
    ''' than the number 7.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains test on the text store number, with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith test, so "00" would be added as the leading part to match.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith test with the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as Equals; only the extra True argument differs.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: ("12", "C") adds a Contains criterion, while ("  ", "C") returns before the option
    ''' is read.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            Exit Sub
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals)
            Exit Sub
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            Exit Sub
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            Exit Sub
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' IN list over the text store numbers. No numeric check is made, so leading zeros are kept.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dq.colname = "Store_Number_TX"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Store_Number_TX with the "String" type name.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Store_Number_TX with the "String" type name.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
