''' <summary>
''' Turns loosely typed caller input, mostly raw strings, into filter criteria on the query object
''' inherited from the base class, for vendor invoice expense columns. Each column has its own block
''' of SetWhere_ methods, and the block depends on the column type. Decimal columns validate numeric
''' text. String columns offer equals, contains, starts-with, ends-with, no-case and option-code
''' variants, plus IN lists. The two date columns parse text dates and support ranges and
''' truncation. Input that fails validation is dropped silently instead of raising, so raw form
''' fields can be passed straight in and only filled, parseable ones become criteria. Every call
''' writes to the same inherited query object, and no method here removes or replaces a criterion
''' that an earlier call added.
''' </summary>
Public Class VendorInvoiceExpenseQueryHelper
Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Takes no arguments and does no work of its own. The query object that every setter writes to
    ''' is not created here; it comes from the base class.
    ''' </summary>
    Public Sub New()

    End Sub

    '--------------------------------

    Public Sub SetWhere_Vendor_Invoice_Expense_ID_Equals(ByVal value As String)
        ' Adds an equality test only when the text is non-null, not blank after trimming, numeric
        ' and nonzero. Zero means no filter: "0" or "0.00" gives CDbl 0 and adds nothing, while
        ' "42" is converted with CDec and matched as Decimal 42. The AndAlso order matters,
        ' because value.Trim would throw on Nothing and CDbl would throw on non-numeric text if
        ' the earlier checks did not short-circuit.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_Invoice_Expense_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, this one lets zero and negative numbers through, so "0" adds a
    ''' greater-than-0 test. The original string is passed on unconverted, with "Decimal" as the
    ''' declared type, so any conversion is left to the query object.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Expense_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_Expense_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion from a ready list of strings. A Nothing list throws on values.Count,
    ''' and an empty list adds nothing. The entries are not trimmed or checked to be numeric here.
    ''' The criterion comes from NewQueryCriteria and is configured in place instead of going
    ''' through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Expense_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Vendor_Invoice_Expense_ID"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always calls AddCriteria. The operator alone sets the test, and
    ''' String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Expense_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_Expense_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull setter with the opposite operator. It also applies without any
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Expense_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_Expense_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Vendor_Invoice_ID_Equals(ByVal value As String)
        ' Validation matches the expense ID setter: blank, non-numeric and zero input all add
        ' nothing. So this method cannot be used to look for a Vendor_Invoice_ID of 0; only the
        ' greater-than, IN-list and null setters reach such rows.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No sign or zero check is made, so "-1" passes IsNumeric and adds a greater-than-minus-one
    ''' test on the raw text.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern as the other ID columns. The list must not be Nothing, and an empty one
    ''' is ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Vendor_Invoice_ID"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Vendor_Invoice_ID with no input to check.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Vendor_Invoice_ID with no input to check.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_Equals(ByVal value As String)
        ' String equality adds nothing for Nothing, "" or whitespace-only input such as "   ".
        ' Text with content is passed untrimmed, so " AB" is matched with its leading space. The
        ' trim is used only for the blank test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_Contains(ByVal value As String)
        ' Passes True as the extra AddCriteria argument, as the StartsWith, EndsWith and
        ' EqualsNoCase setters do. Among the matching setters, plain Equals is the only one that
        ' leaves it off.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_StartsWith(ByVal value As String)
        ' Prefix match on the untrimmed value, with the same blank check and trailing True flag as
        ' Contains.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_EndsWith(ByVal value As String)
        ' Suffix match, guarded and flagged the same way as the other pattern setters.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_EqualsNoCase(ByVal value As String)
        ' The only difference from the Equals setter is the trailing True, the same flag the
        ' pattern setters pass.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD(ByVal value As String, ByVal QueryOption As String)
        ' Picks the operator from a short code: "C" for contains, "E" or empty for equals, "SW"
        ' for starts-with, "EW" for ends-with, and "ENC" for equals with the trailing True flag.
        ' Any other code, such as "X", adds nothing. The value check runs first, so a blank value
        ' adds nothing whatever the code. VB's string = treats Nothing like an empty string, so a
        ' Nothing option takes the equals branch.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Branch order decides the empty code: it matches here first, so an empty option
                ' gives equality without the trailing True.
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over string codes. The entries reach the criterion exactly as given, without
    ''' trimming or blank filtering, so a list holding "" keeps that entry.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Ref_Vendor_Invoice_Expense_CD"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the reference code column, added on every call.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the reference code column, added on every call.
    ''' </summary>
    Public Sub SetWhere_Ref_Vendor_Invoice_Expense_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Vendor_Invoice_Expense_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Zero amounts cannot be searched with this setter: "0" is skipped, whereas "12.50"
        ' becomes the Decimal 12.50 and is matched exactly.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Here a zero threshold is accepted, so "0" adds an Amnt_NR greater-than-zero test on the raw
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The amounts in the list are strings. Nothing here parses or normalises them, so "12.5" and
    ''' "12.50" stay distinct entries.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Amnt_NR"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Amnt_NR with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Amnt_NR with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Calls CDate only after IsDate accepts the text, so unparseable text adds nothing instead
        ' of throwing. Text with no time part parses to midnight of that day. The DateTrunc setter
        ' is the variant that sets TruncDate for a single date.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with TruncDateField set to True, so the two-argument form always asks for
        ' truncation.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start is required: a missing or blank start adds nothing, even when EndValue is a
        ' valid date. With both dates valid the method builds a Between criterion. With only the
        ' start valid, for example an end of "" or Nothing (IsDate is False for both), it falls
        ' back to equality on the start date. If the start does not parse, nothing is added.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion comes from NewQueryCriteria and is filled in field by field, start
                ' and end both parsed with CDate, instead of being passed through AddCriteria.
                Dim dcc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dcc.colname = "Creat_DT"
                dcc.value = CDate(StartValue)
                dcc.Endvalue = CDate(EndValue)
                dcc.op = GalriVik.DataqueryOps.Between
                dcc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' A bad or missing end narrows the filter to the single start value instead of
                ' leaving it open-ended. TruncDateField still applies to that single value.
                Dim dcc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dcc.colname = "Creat_DT"
                dcc.value = CDate(StartValue)
                dcc.op = GalriVik.DataqueryOps._Equals
                dcc.TruncDate = TruncDateField
                dcc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the one-date fallback of the range setter with truncation forced on. It takes
    ''' one date string and no flag, and adds nothing for blank or unparseable text.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim dcc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dcc.colname = "Creat_DT"
            dcc.value = CDate(value)
            dcc.op = GalriVik.DataqueryOps._Equals
            dcc.TruncDate = True
            dcc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date directly, so there is no parsing or blank check. A VB caller passing Nothing
    ''' gets Date.MinValue, and a test is still added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than on an already typed Date. Pairing it with GreaterThan gives two separate
    ''' criteria instead of the single Between that the range setter builds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT, added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_DT, added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Equality on Creat_BY with the same guard as the other string columns: null or
        ' whitespace-only text is ignored, and other text is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Substring match on Creat_BY, passing the trailing True flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Prefix match on Creat_BY with the trailing True flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suffix match on Creat_BY with the trailing True flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality on Creat_BY that differs from the Equals setter only by the trailing True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Uses the same option codes and branch order as the other dispatching setters. For
        ' example, ("abc", "SW") adds a starts-with test, while ("abc", "sw") matches no branch
        ' under the default binary string comparison and adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Creat_BY. A Nothing list throws, and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Creat_BY"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY, added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Creat_BY, added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Parses the text the same way as the Creat_DT equality setter. Unparseable or blank input
        ' is skipped, and date-only text parses to midnight.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Two-argument range defaults to truncation, like the Creat_DT range.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same decision table as the Creat_DT range. A blank start adds nothing, a valid start and
        ' end add Between, and a valid start alone adds equality on the start.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dcc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dcc.colname = "Mod_DT"
                dcc.value = CDate(StartValue)
                dcc.Endvalue = CDate(EndValue)
                dcc.op = GalriVik.DataqueryOps.Between
                dcc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Used when EndValue is missing or not a date. Unlike the Between branch, this
                ' branch sets DataType to "DateTime" explicitly.
                Dim dcc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dcc.colname = "Mod_DT"
                dcc.value = CDate(StartValue)
                dcc.op = GalriVik.DataqueryOps._Equals
                dcc.TruncDate = TruncDateField
                dcc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' One-day match on Mod_DT with TruncDate always True. Blank or unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim dcc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dcc.colname = "Mod_DT"
            dcc.value = CDate(value)
            dcc.op = GalriVik.DataqueryOps._Equals
            dcc.TruncDate = True
            dcc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Mod_DT with no validation, because the parameter is already a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on Mod_DT. Combine it with the greater-than setter for a window whose ends are
    ''' both excluded by the operators' names.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT with no input.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_DT with no input.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Equality on Mod_BY. Whitespace-only input is dropped, and other input keeps any
        ' surrounding spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on Mod_BY with the trailing True flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Starts-with on Mod_BY with the trailing True flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Ends-with on Mod_BY with the trailing True flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality with the trailing True flag, the form the "ENC" option code also produces.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Dispatch on Mod_BY by option code. An unknown code adds nothing, and a Nothing code
        ' behaves like "E".
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Mod_BY, configured on a criterion taken from NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Mod_BY"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Activ_YN is handled as a plain string column. The value is not upper-cased or limited to
        ' particular letters here; any nonblank text, such as "Y" or "yes", is passed as is.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains on Activ_YN with the trailing True flag. It uses the same guard as the
            ' other string columns.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Starts-with on Activ_YN with the trailing True flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Ends-with on Activ_YN with the trailing True flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality on Activ_YN with the trailing True flag. This is the only equality setter
            ' here that passes it.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Option dispatch for Activ_YN. A blank value short-circuits before the code is examined.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list on Activ_YN. The values are passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Activ_YN"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN, independent of any value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Activ_YN, independent of any value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Accounting_Dept_ID_Equals(ByVal value As String)
        ' Same numeric guard as the other ID columns, so Accounting_Dept_ID 0 is treated as no
        ' filter and text such as "abc" is ignored.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        ' Raw-text greater-than on Accounting_Dept_ID. Zero and negatives are accepted.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list of department IDs given as strings. The entries are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Accounting_Dept_ID"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Accounting_Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Accounting_Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Accounting_Dept_Name_TX_Equals(ByVal value As String)
        ' Equality on the department name. Blank input is skipped, and other input is matched
        ' untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Substring match on the department name with the trailing True flag.
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Prefix match on the department name with the trailing True flag.
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suffix match on the department name with the trailing True flag.
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Department name equality with the trailing True flag.
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Option-coded setter for the department name, with the same codes, order and fall-through
        ' as the other string columns.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list of department names. A Nothing list throws, and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Accounting_Dept_Name_TX"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Expense_Name_TX_Equals(ByVal value As String)
        ' Equality on Expense_Name_TX with the shared blank-input guard.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Expense_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Substring match on Expense_Name_TX with the trailing True flag.
            m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Expense_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Prefix match on Expense_Name_TX with the trailing True flag.
            m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Expense_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suffix match on Expense_Name_TX with the trailing True flag.
            m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Expense_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equality on Expense_Name_TX with the trailing True flag.
            m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Expense_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Option-coded setter for Expense_Name_TX. For example, ("fuel", "C") adds a contains
        ' test, and ("fuel", "") adds plain equality.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Expense_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list of expense names, set on a criterion from NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Expense_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Expense_Name_TX"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Expense_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Expense_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Expense_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Expense_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Expense_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Expense_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

    Public Sub SetWhere_Accounting_Account_ID_Equals(ByVal value As String)
        ' Numeric guard for Accounting_Account_ID. "7" becomes Decimal 7, while "0", blank and
        ' non-numeric text add nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Account_ID_GreaterThan(ByVal value As String)
        ' Raw-text greater-than on Accounting_Account_ID. "0" is accepted here, unlike in the
        ' Equals setter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list of account IDs as strings. A Nothing list throws, and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim ff As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            ff.colname = "Accounting_Account_ID"
            ff.op = GalriVik.DataqueryOps.InQuery
            ff.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Accounting_Account_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Accounting_Account_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '--------------------------------

End Class
