''' <summary>
''' Builds the WHERE part of a query over e-mail log columns by handing criteria to the m_DataQuery
''' inherited from GalriVik.BaseQueryHelper, either through AddCriteria or by filling an object from
''' NewQueryCriteria. Each column has a family of SetWhere_ methods. Text columns get Equals,
''' Contains, StartsWith, EndsWith, EqualsNoCase, a dispatcher keyed by a short option code, an IN
''' list and null tests; numeric and date columns get typed comparisons behind IsNumeric or IsDate
''' checks. Most value-taking methods return silently on Nothing, blank or unparsable input, so
''' callers can pass raw form fields and only the filled ones become criteria. Every call works on
''' the same query object, and nothing here removes or checks earlier criteria.
''' </summary>
Public Class EmailLogQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an equality test on Email_ID typed as Decimal. The guards run in order: Nothing or
    ''' whitespace-only, then non-numeric, then zero each return without a criterion. For example,
    ''' "42" becomes 42D, while "0" or "0.00" gives CDbl 0 and is dropped, so zero means no filter
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Email_ID_Equals(ByVal value As String)

        ' The Nothing test has to come first because Trim on Nothing would throw; OrElse
        ' short-circuits, so Trim only runs on a real string. Every string guard in this class
        ' relies on the same ordering.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return

        ' CDec runs only after IsNumeric has passed, so the conversion does not fail on text. The
        ' value itself is not trimmed, but " 42 " still passes IsNumeric and converts to 42.
        m_DataQuery.AddCriteria("Email_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, this one has no zero check, so "0" adds Email_ID greater than 0.
    ''' The original string goes to AddCriteria with "Decimal" as the declared type instead of being
    ''' converted with CDec first.
    ''' </summary>
    Public Sub SetWhere_Email_ID_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Email_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Builds an IN criterion from strings. An empty list returns with nothing done, while a
    ''' Nothing list throws NullReferenceException at values.Count because no guard precedes it.
    ''' </summary>
    Public Sub SetWhere_Email_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Email_ID"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        ' The caller's list is handed over as it is: its entries are not trimmed, checked for
        ' numbers or converted to Decimal. Unlike the other methods, the criterion gets no value
        ' or DataType.
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Takes no input, so every call passes a criterion. String.Empty only fills the value
    ''' argument, because the null operators test the column alone.
    ''' </summary>
    Public Sub SetWhere_Email_ID_IsNull()
        m_DataQuery.AddCriteria("Email_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Email_ID_IsNotNull()
        m_DataQuery.AddCriteria("Email_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Description_TX using the four-argument AddCriteria form. EqualsNoCase below
    ''' differs only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument, the same
    ''' flag EqualsNoCase adds to an exact match. The input goes through untrimmed, so "  invoice"
    ''' keeps its leading spaces in the criterion.
    ''' </summary>
    Public Sub SetWhere_Description_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Description_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Description_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same column and operator as the Equals method above, plus the True flag. A whitespace-only
    ''' value is still rejected by the guard.
    ''' </summary>
    Public Sub SetWhere_Description_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher that picks one of the string operators from QueryOption, using the codes listed
    ''' in the comment below. VB string comparison treats Nothing as equal to String.Empty, so a
    ''' Nothing or "" option lands in the "E" branch. An unlisted code such as "X" falls through
    ''' every branch and adds nothing, without an error.
    ''' </summary>
    Public Sub SetWhere_Description_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Description_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Description_TX. It follows the same pattern as the Email_ID list: an empty list
    ''' is a no-op, and a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Description_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Description_TX"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Unconditional; each call passes another IsNull criterion for the column.
    ''' </summary>
    Public Sub SetWhere_Description_TX_IsNull()
        m_DataQuery.AddCriteria("Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Description_TX_IsNotNull()
        m_DataQuery.AddCriteria("Description_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Receiving_Email_TX. The address text is passed through untrimmed and without
    ''' any format check; only the blank guard applies.
    ''' </summary>
    Public Sub SetWhere_Receiving_Email_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Partial match on the receiving address with the True flag. For example, a fragment of a
    ''' domain can be passed, since only blank input is refused.
    ''' </summary>
    Public Sub SetWhere_Receiving_Email_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Receiving_Email_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Receiving_Email_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Receiving_Email_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same option-code dispatch as the Description_TX version. "C", "E"/""/Nothing, "SW", "EW" and
    ''' "ENC" map to the five operators, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Receiving_Email_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Receiving_Email_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Entries are passed as they are, so addresses differing only by case or surrounding spaces
    ''' count as separate values in the list.
    ''' </summary>
    Public Sub SetWhere_Receiving_Email_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Receiving_Email_TX"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null tests need no input and always pass their criterion.
    ''' </summary>
    Public Sub SetWhere_Receiving_Email_TX_IsNull()
        m_DataQuery.AddCriteria("Receiving_Email_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Receiving_Email_TX_IsNotNull()
        m_DataQuery.AddCriteria("Receiving_Email_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT. Whitespace-only and non-date strings return early, and IsDate and CDate
    ''' both parse with the current culture. This path goes through AddCriteria with no TruncDate
    ''' setting, unlike SetWhere_Mod_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Convenience overload that forwards with TruncDateField True, so a range built this way is
    ''' marked for date truncation unless the three-argument form is used.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The start value decides whether anything is added: Nothing, blank or non-date input returns
    ''' with no criterion. With two valid dates the result is a Between over Mod_DT; with only a
    ''' valid start it becomes a single-date equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim) Then Return

        ' IsDate(Nothing) returns False, so a missing or unparsable EndValue does not cancel the
        ' filter but drops to the ElseIf branch below.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim selcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            selcrit.colname = "Mod_DT"
            selcrit.value = CDate(StartValue)
            selcrit.Endvalue = CDate(EndValue)
            selcrit.op = GalriVik.DataqueryOps.Between
            selcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim selcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            selcrit.colname = "Mod_DT"
            selcrit.value = CDate(StartValue)
            selcrit.op = GalriVik.DataqueryOps._Equals
            selcrit.TruncDate = TruncDateField
            selcrit.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Single-date match with TruncDate forced True, built on a NewQueryCriteria object rather than
    ''' AddCriteria. It shares the blank and IsDate guards of the Equals method above.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        nCrit.colname = "Mod_DT"
        nCrit.value = CDate(value)
        nCrit.op = GalriVik.DataqueryOps._Equals
        nCrit.TruncDate = True
        nCrit.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' Takes a Date, so no parsing or blank check happens. A default Date value, which a Date can
    ''' hold but Nothing cannot, still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same as GreaterThan with the LessThan operator; it adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' String.Empty is passed as the value even though the declared type is DateTime; only the
    ''' column and operator carry meaning for a null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY. Any non-blank text is accepted as it is.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The substring, prefix and suffix variants for Mod_BY all add the True flag and keep the
    ''' caller's spacing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Same operator as Equals plus the True flag, which this family names "NoCase".
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Option-code dispatch for Mod_BY. A Nothing or empty code selects plain Equals, an unknown
    ''' code adds nothing, and a blank value stops before any code is read.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' A list with Count 0 returns early; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Mod_BY"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Unconditional null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY. It mirrors Mod_BY but targets the creation column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The fifth argument True is shared by the pattern operators and by EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Creat_BY with the same codes and the same silent no-op for unknown codes as
    ''' the other text columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN criterion on Creat_BY, filled in place from NewQueryCriteria with the caller's list.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Creat_BY"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test with no input check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT after the blank and IsDate guards. For example, "abc" returns early,
    ''' while a culture-valid date string is converted by CDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField True, matching the Mod_DT range overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same decision table as the Mod_DT range: both dates give Between, a start date alone gives
    ''' Equals, and a bad or blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim) Then Return

        ' Both sides must parse; when only the end is invalid, control falls to the start-only
        ' equality instead of returning.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim selcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            selcrit.colname = "Creat_DT"
            selcrit.value = CDate(StartValue)
            selcrit.Endvalue = CDate(EndValue)
            selcrit.op = GalriVik.DataqueryOps.Between
            selcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim selcrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            selcrit.colname = "Creat_DT"
            selcrit.value = CDate(StartValue)
            selcrit.op = GalriVik.DataqueryOps._Equals
            selcrit.TruncDate = TruncDateField
            selcrit.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Equality with TruncDate always True, for callers that want only the date part of Creat_DT
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
        nCrit.colname = "Creat_DT"
        nCrit.value = CDate(value)
        nCrit.op = GalriVik.DataqueryOps._Equals
        nCrit.TruncDate = True
        nCrit.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' No validation; the Date argument is used directly in a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Mirrors GreaterThan with LessThan. Combined with it, the two calls give an open interval,
    ''' whereas the Range methods use Between.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT; the empty value is a placeholder.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN. Any non-blank string is accepted, and nothing limits it to
    ''' particular letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The pattern variants exist for this flag column too, each passing True like the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Option-code dispatch for Activ_YN. The value must be non-blank before QueryOption is
    ''' examined.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Activ_YN. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Activ_YN"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Always passes the null criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Email_Source_TX after the blank guard.
    ''' </summary>
    Public Sub SetWhere_Email_Source_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith on Email_Source_TX all pass the True flag.
    ''' </summary>
    Public Sub SetWhere_Email_Source_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Email_Source_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Email_Source_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Email_Source_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Same dispatch rules as the other text columns: "" or Nothing gives Equals, and unknown codes
    ''' give nothing.
    ''' </summary>
    Public Sub SetWhere_Email_Source_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_Source_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN criterion; the list entries go in unchanged.
    ''' </summary>
    Public Sub SetWhere_Email_Source_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Email_Source_TX"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' No input, so a criterion is passed every time.
    ''' </summary>
    Public Sub SetWhere_Email_Source_TX_IsNull()
        m_DataQuery.AddCriteria("Email_Source_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Email_Source_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_Source_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Doc_NR equality with the same three guards as Email_ID. Blank, non-numeric and zero values
    ''' add nothing; for example, "1500" becomes 1500D.
    ''' </summary>
    Public Sub SetWhere_Doc_NR_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        If CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Doc_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' No zero guard, and the string is passed without CDec; only blank and non-numeric input are
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Doc_NR_GreaterThan(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) = False Then Return
        m_DataQuery.AddCriteria("Doc_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' IN list on Doc_NR. The values stay strings, although the column is treated as Decimal
    ''' elsewhere in this family.
    ''' </summary>
    Public Sub SetWhere_Doc_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Doc_NR"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test typed as Decimal; the value argument is unused text.
    ''' </summary>
    Public Sub SetWhere_Doc_NR_IsNull()
        m_DataQuery.AddCriteria("Doc_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Doc_NR_IsNotNull()
        m_DataQuery.AddCriteria("Doc_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Doc_TX using the untrimmed input.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The pattern operators for Doc_TX carry the True flag, like every other text column here.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Doc_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Doc_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Doc_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Dispatcher for Doc_TX. An unrecognised QueryOption returns quietly, so a mistyped code
    ''' leaves the column unfiltered.
    ''' </summary>
    Public Sub SetWhere_Doc_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Doc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN criterion for Doc_TX. An empty list is a no-op, and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Doc_TX"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public Sub SetWhere_Doc_TX_IsNull()
        m_DataQuery.AddCriteria("Doc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Doc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Doc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Postmark_Response_TX. The whole stored text must match the non-blank input.
    ''' </summary>
    Public Sub SetWhere_Postmark_Response_TX_Equals(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Substring search is the likelier fit for a long response column. Like the other Contains
    ''' methods, it passes True and keeps the input untrimmed.
    ''' </summary>
    Public Sub SetWhere_Postmark_Response_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Postmark_Response_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Postmark_Response_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Postmark_Response_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Last option-code dispatcher. It behaves identically to the other text columns, with the
    ''' "ENC" branch reachable only through the literal "ENC".
    ''' </summary>
    Public Sub SetWhere_Postmark_Response_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Query type (C-Contains, E-Equals, SW-Start With, EW-End With, ENC-Equals NoCase)
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps.Contains, True)  ' Like
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Postmark_Response_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Postmark_Response_TX, filled from NewQueryCriteria with the caller's list.
    ''' </summary>
    Public Sub SetWhere_Postmark_Response_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return
        Dim nCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
        nCrit.colname = "Postmark_Response_TX"
        nCrit.op = GalriVik.DataqueryOps.InQuery
        nCrit.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Null test; String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Postmark_Response_TX_IsNull()
        m_DataQuery.AddCriteria("Postmark_Response_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test; it passes a criterion on every call, like every null test in this class.
    ''' </summary>
    Public Sub SetWhere_Postmark_Response_TX_IsNotNull()
        m_DataQuery.AddCriteria("Postmark_Response_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
