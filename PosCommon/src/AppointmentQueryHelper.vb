' Turns loosely typed filter inputs, mostly strings from a caller, into WHERE criteria on an
' appointment query, with one column and one operator per method. Each method first screens its
' input and returns without effect when it is blank, not numeric, not a date or, for numeric
' equality, zero. Input that passes either goes to m_DataQuery.AddCriteria as a column name,
' value, type tag and operator, or fills the fields of a criterion obtained from NewQueryCriteria.
' None of these methods reads or removes criteria, so the filters that end up on the query depend
' only on which methods the caller invokes and with what input. Text columns share one set of
' Equals, Contains, StartsWith, EndsWith, EqualsNoCase, a code-driven dispatcher and IsNull;
' numeric columns get Equals, GreaterThan and IsNull; date columns get Equals, Range, DateTrunc,
' GreaterThan, LessThan and IsNull.
Imports GalriVik


''' <summary>
''' Holds no state of its own. Every method writes into the query object reached through members
''' this class does not declare: m_DataQuery everywhere except the IN-list method, which uses
''' DataQuery.
''' </summary>
Public Class AppointmentQueryHelper
  Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an IN criterion on Invoice_Dtl_ID only when the list has at least one entry, so an
    ''' empty list adds no filter at all rather than one that matches nothing. A Nothing list fails
    ''' on ids.Count with a NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IN_List(ByVal ids As List(Of String))
        If ids.Count > 0 Then
            ' The criterion comes from NewQueryCriteria and is then only filled in; nothing here
            ' hands it back to the query, so its effect rests on what NewQueryCriteria does with
            ' the object it returns. The IDs stay strings and get no numeric check, unlike the
            ' single-value Invoice_Dtl_ID methods below.
            Dim c As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Invoice_Dtl_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = ids
        End If
    End Sub

    ''' <summary>
    ''' Numeric equality filter: the input passes only if it is non-blank, accepted by IsNumeric and
    ''' not zero. For example "42" adds Appointment_ID = 42 as a Decimal, while "0", "0.0", "abc"
    ''' and "   " add nothing, so this method can never search for a zero ID.
    ''' </summary>
    Public Sub SetWhere_Appointment_ID_Equals(ByVal value As String)
        ' OrElse short-circuits, so Trim is never called on Nothing and CDbl only sees strings
        ' IsNumeric accepted. CDbl serves only the zero test; the stored value comes from CDec.
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        ' A numeric string beyond Decimal's range, such as 1E30, passes the checks above and then
        ' makes CDec throw OverflowException instead of being skipped.
        m_DataQuery.AddCriteria("Appointment_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Differs from the Equals method in two ways: zero is allowed, so "0" adds Appointment_ID &gt;
    ''' 0, and the value goes on as the original string with a "Decimal" type tag rather than being
    ''' converted here.
    ''' </summary>
    Public Sub SetWhere_Appointment_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Appointment_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds an IsNull criterion; String.Empty only fills the value
    ''' argument, which this operator does not compare against here.
    ''' </summary>
    Public Sub SetWhere_Appointment_ID_IsNull()
        m_DataQuery.AddCriteria("Appointment_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same screening as Appointment_ID equality: "7" adds Type_ID = 7 as a Decimal; blank,
    ''' non-numeric or zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Type_ID_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Type_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the raw string is passed on unconverted with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Type_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Type_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Unconditional, like the other IsNull methods: nothing about the caller's data can stop it.
    ''' </summary>
    Public Sub SetWhere_Type_ID_IsNull()
        m_DataQuery.AddCriteria("Type_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate screens the text and CDate converts it using the current culture's date rules, so the
    ''' same string can parse differently under different regional settings. Unparseable text adds
    ''' nothing. No truncation setting is passed, unlike DateTrunc, which sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Two-argument form; it forwards with TruncDateField = True, so callers who want the full date
    ''' and time compared must use the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Three outcomes. A blank or Nothing start adds nothing. A start and an end that both parse as
    ''' dates add one Between criterion. A start that parses with an end that does not adds an
    ''' Equals on the start value rather than an open-ended range. An unparseable start adds nothing
    ''' even when the end is valid.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start is tested for blank. EndValue may be Nothing, because IsDate(Nothing) is
        ' False, which leads to the single-date branch below.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If
        ' The bounds are taken in the order given; nothing checks that the end is not before the
        ' start, so swapped inputs go through as they are.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim cc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            cc.colname = "Start_DT"
            cc.value = CDate(StartValue)
            cc.Endvalue = CDate(EndValue)
            cc.op = DataqueryOps.Between
            ' Truncation comes from the caller here; the two-argument overload passes True.
            cc.TruncDate = TruncDateField
            ' This Return stops the single-date branch below from adding a second criterion.
            ' Without it, IsDate(StartValue) would still be true and an extra Equals on the start
            ' would be added beside the Between.
            Return
        End If
        ' Reached when EndValue is blank, Nothing or not a date, and the start still parses.
        If IsDate(StartValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Start_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ''V-15407
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Start_DT equality with TruncDate forced to True and DataType set to "DateTime". This gives
    ''' the same criterion as SetWhere_Start_DT_Range with a valid start, a blank end and the
    ''' default truncation.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        ' As in the range method, the criterion is only filled in after NewQueryCriteria returns
        ' it; no further call registers it.
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        c.colname = "Start_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        c.TruncDate = True
        ''V-15407
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Takes a Date, not a string, so there is no screening. A caller passing Nothing gets Date's
    ''' default minimum value and still adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Calling this together with SetWhere_Start_DT_GreaterThan gives two separate criteria;
    ''' neither method knows about the other or checks that the bounds are ordered.
    ''' </summary>
    Public Sub SetWhere_Start_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Start_DT with a "DateTime" type tag and an empty value.
    ''' </summary>
    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", [String].Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' End_DT equality uses the same parsing rules as Start_DT: IsDate gates it, CDate converts it
    ''' under the current culture, and invalid text adds nothing.
    ''' </summary>
    Public Sub SetWhere_End_DT_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Defaults to truncating the date field, like the Start_DT overload.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_End_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors the Start_DT range on End_DT: both bounds apply to End_DT itself. Both parse gives
    ''' Between; start only gives Equals on the start; a blank or unparseable start gives nothing.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If
        ' Example: a valid start with an end of "abc" skips this block and reaches the Equals
        ' branch below, so the criterion matches the start value alone.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim cc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            cc.colname = "End_DT"
            cc.value = CDate(StartValue)
            cc.Endvalue = CDate(EndValue)
            cc.op = DataqueryOps.Between
            cc.TruncDate = TruncDateField
            ' Keeps the Equals branch from also firing when both values parsed.
            Return
        End If
        If IsDate(StartValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "End_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ''V-15407
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always truncates; use the three-argument range overload with False for an exact End_DT match
    ''' through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_End_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        c.colname = "End_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        c.TruncDate = True
        ''V-15407
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Unscreened Date input, as with the Start_DT comparisons; each call adds one criterion.
    ''' </summary>
    Public Sub SetWhere_End_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than on End_DT, kept separate from any GreaterThan call.
    ''' </summary>
    Public Sub SetWhere_End_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on End_DT.
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNull()
        m_DataQuery.AddCriteria("End_DT", [String].Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' All_Day_ID equality drops "0" along with blank and non-numeric input, so a zero All_Day_ID
    ''' cannot be selected here. Use the GreaterThan or IsNull methods for other cases.
    ''' </summary>
    Public Sub SetWhere_All_Day_ID_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("All_Day_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' "0" passes this check, so SetWhere_All_Day_ID_GreaterThan("0") adds All_Day_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_All_Day_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("All_Day_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on All_Day_ID with a "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_All_Day_ID_IsNull()
        m_DataQuery.AddCriteria("All_Day_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text equality rejects Nothing, empty and whitespace-only input, but passes the untrimmed
    ''' value, so " Lunch " is compared with its spaces. It is the only text variant that passes no
    ''' fifth argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Subject_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains passes True as the fifth AddCriteria argument, as do StartsWith, EndsWith and
    ''' EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Subject_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' The prefix is passed as given, including any leading or trailing spaces.
    ''' </summary>
    Public Sub SetWhere_Subject_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Same input rule as the other Subject_TX filters; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Subject_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Subject_TX_Equals only by the True argument; the operator is still
    ''' _Equals.
    ''' </summary>
    Public Sub SetWhere_Subject_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" gives Contains, "E" or empty gives Equals
    ''' without the flag, "SW" gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with
    ''' the flag. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Subject_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' VB's string = treats Nothing as an empty string, so a Nothing QueryOption takes the "E"
        ' branch below.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Subject_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Subject_TX.
    ''' </summary>
    Public Sub SetWhere_Subject_TX_IsNull()
        m_DataQuery.AddCriteria("Subject_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Location_TX equality: whitespace-only input is skipped, and anything else is compared
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Location_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Location_TX with the True flag, like the Subject_TX variant.
    ''' </summary>
    Public Sub SetWhere_Location_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Location_TX; the prefix is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Location_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Location_TX; the suffix is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Location_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Location_TX.
    ''' </summary>
    Public Sub SetWhere_Location_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same dispatch table as SetWhere_Subject_TX. For example, ("Room 2", "SW") adds a StartsWith
    ''' criterion, ("Room 2", "") adds unflagged Equals, and ("Room 2", "sw") matches no branch and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Location_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Location_TX.
    ''' </summary>
    Public Sub SetWhere_Location_TX_IsNull()
        m_DataQuery.AddCriteria("Location_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Description_TX equality, unflagged.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Description_TX with the flag.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Description_TX with the flag.
    ''' </summary>
    Public Sub SetWhere_Description_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Description_TX with the flag.
    ''' </summary>
    Public Sub SetWhere_Description_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Description_TX.
    ''' </summary>
    Public Sub SetWhere_Description_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches on the same codes as the other text columns; a blank value returns before the
    ''' code is looked at, so no code can force a criterion for empty text.
    ''' </summary>
    Public Sub SetWhere_Description_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Description_TX.
    ''' </summary>
    Public Sub SetWhere_Description_TX_IsNull()
        m_DataQuery.AddCriteria("Description_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Status_ID equality: a non-zero number such as "3" becomes Decimal 3; zero, blank and
    ''' non-numeric input are ignored.
    ''' </summary>
    Public Sub SetWhere_Status_ID_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Status_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero allowed; the string goes on unconverted.
    ''' </summary>
    Public Sub SetWhere_Status_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Status_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Status_ID.
    ''' </summary>
    Public Sub SetWhere_Status_ID_IsNull()
        m_DataQuery.AddCriteria("Status_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Label_ID equality, with the same zero-drop rule as the other numeric IDs.
    ''' </summary>
    Public Sub SetWhere_Label_ID_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Label_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' GreaterThan on Label_ID passes the raw numeric string.
    ''' </summary>
    Public Sub SetWhere_Label_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Label_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Label_ID.
    ''' </summary>
    Public Sub SetWhere_Label_ID_IsNull()
        m_DataQuery.AddCriteria("Label_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Resource_ID equality: a single numeric ID converted with CDec, skipped when zero.
    ''' </summary>
    Public Sub SetWhere_Resource_ID_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Resource_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' GreaterThan on Resource_ID; zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Resource_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Resource_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Resource_ID.
    ''' </summary>
    Public Sub SetWhere_Resource_ID_IsNull()
        m_DataQuery.AddCriteria("Resource_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Resource_IDs_TX is a string column, so the value is matched as text and is never parsed or
    ''' validated as IDs, unlike Resource_ID above.
    ''' </summary>
    Public Sub SetWhere_Resource_IDs_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Resource_IDs_TX works on the raw text. A search for "5" is a substring test, not
    ''' an ID match.
    ''' </summary>
    Public Sub SetWhere_Resource_IDs_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Resource_IDs_TX with the flag.
    ''' </summary>
    Public Sub SetWhere_Resource_IDs_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Resource_IDs_TX with the flag.
    ''' </summary>
    Public Sub SetWhere_Resource_IDs_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Resource_IDs_TX.
    ''' </summary>
    Public Sub SetWhere_Resource_IDs_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code table as the other text dispatchers; unrecognised codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Resource_IDs_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Resource_IDs_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Resource_IDs_TX.
    ''' </summary>
    Public Sub SetWhere_Resource_IDs_TX_IsNull()
        m_DataQuery.AddCriteria("Resource_IDs_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Reminder_Info_TX equality, untrimmed and unflagged.
    ''' </summary>
    Public Sub SetWhere_Reminder_Info_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Reminder_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Reminder_Info_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Reminder_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Reminder_Info_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Reminder_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Reminder_Info_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Reminder_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Reminder_Info_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatches by code as for Subject_TX; a Nothing code behaves like "E".
    ''' </summary>
    Public Sub SetWhere_Reminder_Info_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Reminder_Info_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Reminder_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Reminder_Info_TX_IsNull()
        m_DataQuery.AddCriteria("Reminder_Info_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Recurrence_Info_TX equality, untrimmed and unflagged.
    ''' </summary>
    Public Sub SetWhere_Recurrence_Info_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Recurrence_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Recurrence_Info_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Recurrence_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Recurrence_Info_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Recurrence_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Recurrence_Info_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Recurrence_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Recurrence_Info_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven filter on Recurrence_Info_TX; "ENC" and "E" both use _Equals and differ only by
    ''' the flag.
    ''' </summary>
    Public Sub SetWhere_Recurrence_Info_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Recurrence_Info_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Recurrence_Info_TX.
    ''' </summary>
    Public Sub SetWhere_Recurrence_Info_TX_IsNull()
        m_DataQuery.AddCriteria("Recurrence_Info_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Time_Zone_Id_TX is treated as plain text; no time-zone lookup or validation happens here.
    ''' </summary>
    Public Sub SetWhere_Time_Zone_Id_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Time_Zone_Id_TX.
    ''' </summary>
    Public Sub SetWhere_Time_Zone_Id_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Time_Zone_Id_TX.
    ''' </summary>
    Public Sub SetWhere_Time_Zone_Id_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Time_Zone_Id_TX.
    ''' </summary>
    Public Sub SetWhere_Time_Zone_Id_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Time_Zone_Id_TX.
    ''' </summary>
    Public Sub SetWhere_Time_Zone_Id_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven filter on Time_Zone_Id_TX with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Time_Zone_Id_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Time_Zone_Id_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Time_Zone_Id_TX.
    ''' </summary>
    Public Sub SetWhere_Time_Zone_Id_TX_IsNull()
        m_DataQuery.AddCriteria("Time_Zone_Id_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' CustomField1_TX equality, untrimmed and unflagged.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on CustomField1_TX.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on CustomField1_TX.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on CustomField1_TX.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on CustomField1_TX.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven filter on CustomField1_TX; a blank value returns before the code is read.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("CustomField1_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on CustomField1_TX.
    ''' </summary>
    Public Sub SetWhere_CustomField1_TX_IsNull()
        m_DataQuery.AddCriteria("CustomField1_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_DT equality: culture-dependent CDate after the IsDate check, with no truncation
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Forwards with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three-way logic as the other date ranges, applied to Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If
        ' Both bounds must parse for Between; one bad end drops to the Equals branch.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim cc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            cc.colname = "Mod_DT"
            cc.value = CDate(StartValue)
            cc.Endvalue = CDate(EndValue)
            cc.op = DataqueryOps.Between
            cc.TruncDate = TruncDateField
            ' Prevents a duplicate Equals criterion when both bounds parsed.
            Return
        End If
        If IsDate(StartValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ''V-15407
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Mod_DT equality with TruncDate True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        c.colname = "Mod_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        c.TruncDate = True
        ''V-15407
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Unscreened Date input; each call adds one criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Independent of SetWhere_Mod_DT_GreaterThan; the bounds are not checked against each other.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", [String].Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_BY equality on the given text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven filter on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_BY equality on the given text.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven filter on Creat_BY with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_DT equality: text that IsDate rejects is skipped silently rather than raising an
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Forwards with truncation on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three-way logic on Creat_DT: Between, Equals on the start, or nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Return
        End If
        ' Both values must parse; the order of the bounds is not checked.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim cc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            cc.colname = "Creat_DT"
            cc.value = CDate(StartValue)
            cc.Endvalue = CDate(EndValue)
            cc.op = DataqueryOps.Between
            cc.TruncDate = TruncDateField
            ' Without this Return, a second Equals criterion on the start would be added.
            Return
        End If
        If IsDate(StartValue) Then
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ''V-15407
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Always-truncated Creat_DT equality, with DataType set explicitly.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsDate(value) Then
            Return
        End If
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        c.colname = "Creat_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        c.TruncDate = True
        ''V-15407
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Unscreened Date comparison on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Separate from SetWhere_Creat_DT_GreaterThan; calling both adds two criteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", [String].Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as free text: nothing restricts it to particular letters, so "Yes" is
    ''' passed through just as "Y" would be.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Activ_YN with the flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' EndsWith on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Flagged equality on Activ_YN, the variant to use when the stored letter's case may differ
    ''' from the input.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven filter on Activ_YN; unrecognised codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Invoice_ID equality: zero, blank and non-numeric input are ignored, so "0" cannot select
    ''' unlinked rows; use SetWhere_Invoice_ID_IsNull for null ones.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Zero accepted; "0" adds Invoice_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Invoice_ID with a "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Single-value counterpart to the IN-list method at the top. Unlike that method it converts
    ''' the value to Decimal and drops zero and non-numeric input.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_Equals(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse (Not IsNumeric(value)) OrElse CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' GreaterThan on Invoice_Dtl_ID passes the raw string with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())) OrElse Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Invoice_Dtl_ID.
    ''' </summary>
    Public Sub SetWhere_Invoice_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_Dtl_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

End Class
