' Builds the filter conditions for a query over register records; no query runs here. Each public
' method checks one input and, if it is usable, adds a condition on a single column to the
' inherited m_DataQuery, so several calls build up several conditions in the order they are made.
' Numeric columns take strings that must pass IsNumeric, date columns take strings that must pass
' IsDate, and text columns take any non-blank string with a choice of match operator. Unusable
' input is ignored silently, so the caller gets no sign that a filter was dropped. The date-range
' and date-truncation methods fill a criteria object from NewQueryCriteria field by field instead
' of calling AddCriteria.
Imports GalriVik
Public Class RegQueryHelper
    Inherits BaseQueryHelper
''' <summary>
''' The constructor only sets the default sort column for whatever query is later built from these
''' criteria.
''' </summary>
Sub New()
        ' Reg_No_NR is the ordering unless a caller assigns OrderBy again after construction.
        OrderBy = "Reg_No_NR"
    End Sub
    ''' <summary>
    ''' Numeric equality filter, with three guards in turn: blank input, input that is not numeric,
    ''' and input equal to zero each add nothing.
    ''' </summary>
    Sub SetWhere_Reg_No_NR_Equals(ByVal value As String)
        ' Trim is used only for the blank test, so whitespace-only input is rejected, but the
        ' untrimmed string is what the later checks and conversion see.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub 'check if numeric
        ' The string is compared with the Integer 0 through Visual Basic's numeric conversion, so
        ' "0", "00" and "0.0" all count as zero. Zero therefore means "no filter" here, not a
        ' search for number 0.
        If value = 0 Then
        Else
            ' CDec turns the checked string into a Decimal, so "42" becomes 42D before it is
            ' stored in the criterion.
            m_DataQuery.AddCriteria("Reg_No_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals filter, this one has no zero guard, so "0" adds a "greater than 0"
    ''' condition.
    ''' </summary>
    Sub SetWhere_Reg_No_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsNumeric(value) Then Exit Sub 'check if numeric
        ' The raw string is passed, not a converted Decimal; only the "Decimal" type tag describes
        ' the column.
        m_DataQuery.AddCriteria("Reg_No_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Takes no input; the value slot gets an empty string and the IsNull operator carries the
    ''' condition.
    ''' </summary>
    Sub SetWhere_Reg_No_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Follows the same rules as the Reg_No_NR filter: blank, non-numeric or zero input adds
    ''' nothing, and "7" adds Store_ID = 7D.
    ''' </summary>
    Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub 'check if numeric
        If value = 0 Then
        Else
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' As with Reg_No_NR, the value stays a string, and zero is accepted as a bound.
    ''' </summary>
    Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsNumeric(value) Then Exit Sub 'check if numeric
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text filters do no format check: any string with at least one non-space character is passed
    ''' through as given, spaces included.
    ''' </summary>
    Sub SetWhere_IP_TX_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' Plain equality is the only text operator here called without the trailing True argument.
        m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_IP_TX_Contains(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' Contains, StartsWith and EndsWith all pass a trailing True, the same flag that
        ' EqualsNoCase adds to _Equals.
        m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_IP_TX_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_IP_TX_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_IP_TX_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' This differs from SetWhere_IP_TX_Equals only by the trailing True argument.
        m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" equals, "SW" starts with, "EW" ends
    ''' with, "ENC" equals with the True flag. Any other code adds no criterion.
    ''' </summary>
    Sub SetWhere_IP_TX(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' The codes are compared as whole strings, so "C" selects Contains, but "CONTAINS" or "C "
        ' matches none of the branches.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("IP_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IS NULL test on the text column; the empty string is only a placeholder value.
    ''' </summary>
    Sub SetWhere_IP_TX_IsNull()
        m_DataQuery.AddCriteria("IP_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same three guards as the other numeric IDs, so a Bill_Breakdown_ID of zero can't be searched
    ''' for by equality.
    ''' </summary>
    Sub SetWhere_Bill_Breakdown_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub 'check if numeric
        If value = 0 Then
        Else
            m_DataQuery.AddCriteria("Bill_Breakdown_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The greater-than form keeps the raw string and allows zero, so "0" adds "greater than 0".
    ''' </summary>
    Sub SetWhere_Bill_Breakdown_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsNumeric(value) Then Exit Sub 'check if numeric
        m_DataQuery.AddCriteria("Bill_Breakdown_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Sub SetWhere_Bill_Breakdown_ID_IsNull()
        m_DataQuery.AddCriteria("Bill_Breakdown_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Date filters reject blank input first and then anything IsDate refuses.
    ''' </summary>
    Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' IsDate and CDate both read the text by the current culture's date rules, so the same
        ' string can parse to different dates, or fail, on machines set up differently.
        If Not IsDate(value) Then Exit Sub ' check if valid date
        ' No TruncDate is set, unlike SetWhere_Creat_DT_DateTrunc, so the criterion holds the full
        ' parsed value, time part included.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The two-argument overload sets TruncDateField to True, so callers get date truncation unless
    ''' they ask otherwise.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The start value is required; the end value may be blank, Nothing or invalid, since IsDate
    ''' returns False for all of these.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If
        ' check if both start and end values are valid date
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' With both ends valid, a Between criterion is built. The order of the two ends is not
            ' checked, so a start later than the end is stored as given.
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_DT"
            criteria.value = CDate(StartValue)
            criteria.Endvalue = CDate(EndValue)
            criteria.op = DataqueryOps.Between
            ' The caller's truncation choice is copied onto the criterion and applies to both
            ' ends.
            criteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then

            ' With only the start valid, the range becomes an equality on the start. For example,
            ' a valid start with an end of "abc" filters on that one start value.
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_DT"
            criteria.value = CDate(StartValue)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = TruncDateField
            criteria.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Same as SetWhere_Creat_DT_Equals, except that TruncDate is always True, so a start value
    ''' with a time part still targets the whole day the criterion covers after truncation.
    ''' </summary>
    Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsDate(value) Then Exit Sub ' check if valid date
        Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        criteria.colname = "Creat_DT"
        criteria.value = CDate(value)
        criteria.op = DataqueryOps._Equals
        criteria.TruncDate = True
        criteria.DataType = "DateTime"


    End Sub
    ''' <summary>
    ''' Takes a Date rather than a string, so no parsing or validation happens. A caller passing
    ''' Nothing sends Date.MinValue, and the condition becomes "later than the earliest possible
    ''' date".
    ''' </summary>
    Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
   
    ''' <summary>
    ''' IS NULL test on the creation date; the empty string fills the unused value slot.
    ''' </summary>
    Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Creat_BY uses the same text rules as IP_TX: no format check, and only blank input is
    ''' dropped.
    ''' </summary>
    Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_IP_TX: a blank or Nothing option gives plain
    ''' equality, and an unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' The first matching branch wins, so each call adds one criterion at most.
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
    End Sub

    ''' <summary>
    ''' IS NULL test on the creator column.
    ''' </summary>
    Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_DT filters mirror the Creat_DT ones exactly; only the column name differs.
    ''' </summary>
    Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsDate(value) Then Exit Sub ' check if valid date
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' As for Creat_DT, the short overload turns truncation on.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The start is required. An end that is blank or not a date turns the range into an equality
    ''' on the start.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If
        ' check if both start and end values are valid date
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Both ends are valid, so a Between criterion spans from start to end, with truncation
            ' taken from TruncDateField.
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_DT"
            criteria.value = CDate(StartValue)
            criteria.Endvalue = CDate(EndValue)
            criteria.op = DataqueryOps.Between
            criteria.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then

            ' Fallback when only the start parses: an equality on the start value, with the
            ' caller's truncation setting.
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_DT"
            criteria.value = CDate(StartValue)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = TruncDateField
            criteria.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' TruncDate is forced to True here, whatever the caller wants; use SetWhere_Mod_DT_Range with
    ''' False for an untruncated match.
    ''' </summary>
    Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsDate(value) Then Exit Sub ' check if valid date
        Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        criteria.colname = "Mod_DT"
        criteria.value = CDate(value)
        criteria.op = DataqueryOps._Equals
        criteria.TruncDate = True
        criteria.DataType = "DateTime"


    End Sub
    ''' <summary>
    ''' No validation, because the argument is already a Date.
    ''' </summary>
    Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
   
    ''' <summary>
    ''' IS NULL test on the modification date.
    ''' </summary>
    Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Mod_BY filters follow the same text rules as Creat_BY.
    ''' </summary>
    Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes as the other text dispatchers; a code given in a different case, such as
    ''' "sw", matches no branch and adds nothing.
    ''' </summary>
    Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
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
    End Sub

    ''' <summary>
    ''' IS NULL test on the modifier column.
    ''' </summary>
    Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The _YN columns are filtered as ordinary text; nothing limits input to a single Y or N, so
    ''' "Yes" is passed as given.
    ''' </summary>
    Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains and the other pattern operators are offered for flag columns just as for free text,
    ''' so "Y" under Contains matches any value holding that letter.
    ''' </summary>
    Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches by option code like the other text columns. Blank input exits before the code is
    ''' read, so a blank value with any option adds nothing.
    ''' </summary>
    Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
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
    End Sub

    ''' <summary>
    ''' IS NULL test for the active flag.
    ''' </summary>
    Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Use_Default_Starting_Cash_YN is handled as text: any non-blank string is accepted, and the
    ''' operator depends on which method is called.
    ''' </summary>
    Sub SetWhere_Use_Default_Starting_Cash_YN_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Use_Default_Starting_Cash_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Use_Default_Starting_Cash_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Use_Default_Starting_Cash_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Use_Default_Starting_Cash_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes match those of SetWhere_IP_TX; "E" and a blank option both give plain equality
    ''' without the trailing flag.
    ''' </summary>
    Sub SetWhere_Use_Default_Starting_Cash_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IS NULL test for the starting-cash flag.
    ''' </summary>
    Sub SetWhere_Use_Default_Starting_Cash_YN_IsNull()
        m_DataQuery.AddCriteria("Use_Default_Starting_Cash_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sales_Invoice_Reg_YN follows the same text rules as the other _YN flags.
    ''' </summary>
    Sub SetWhere_Sales_Invoice_Reg_YN_Equals(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Sub SetWhere_Sales_Invoice_Reg_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Sub SetWhere_Sales_Invoice_Reg_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Sub SetWhere_Sales_Invoice_Reg_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Sub SetWhere_Sales_Invoice_Reg_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' One criterion at most per call; a call with an unrecognised option code changes nothing and
    ''' raises no error.
    ''' </summary>
    Sub SetWhere_Sales_Invoice_Reg_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' IS NULL test for the sales-invoice flag; like every IsNull setter here, it needs no input
    ''' and has no guard.
    ''' </summary>
    Sub SetWhere_Sales_Invoice_Reg_YN_IsNull()
        m_DataQuery.AddCriteria("Sales_Invoice_Reg_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
