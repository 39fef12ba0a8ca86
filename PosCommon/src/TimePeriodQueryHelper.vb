''' <summary>
''' Builds filter criteria for a query over time-period rows, with one public method for each column
''' and comparison, and each call adds criteria to the query object inherited from
''' GalriVik.BaseQueryHelper. Callers make several SetWhere calls in turn, and the criteria build up
''' on that shared query; nothing here runs the query or removes criteria. Methods that take strings
''' treat null, empty or all-blank input as "no filter" and return without adding anything. Numeric
''' and date methods also skip input that IsNumeric or IsDate rejects. Most methods go through
''' m_DataQuery.AddCriteria, while the range, date-truncating and grouped methods fill in the object
''' that NewQueryCriteria returns, one field at a time.
''' </summary>
Public Class TimePeriodQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds Start_DT &lt;= startDate, joined with AND; a Nothing date adds no criterion. Called
    ''' together with SetWhere_EndDT_GreaterThanOrEqualTo on the same date d, the pair keeps rows
    ''' where Start_DT &lt;= d and End_DT &gt;= d, that is, rows whose span from start to end covers
    ''' d.
    ''' </summary>
    Public Sub SetWhere_StartDT_LessThanOrEqualTo(ByVal startDate As Date?)
        If startDate.HasValue Then
            Dim dqc As GalriVik.DataQueryCriteria
            ' No separate add call follows, so the criterion is described entirely by the fields
            ' set on the object that NewQueryCriteria returns.
            dqc = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Start_DT"
            ' HasValue was checked above, so the value assigned here is never Nothing.
            dqc.value = startDate
            dqc.op = GalriVik.DataqueryOps.LessThanOrEqualTo
            ' Sets the AND connective for this criterion, in the same way that
            ' SetWhere_Closed_YN_IsNotY uses _Or to join its grouped pair.
            dqc.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the Start_DT method above: adds End_DT &gt;= endDate with AND, or nothing when
    ''' endDate has no value.
    ''' </summary>
    Public Sub SetWhere_EndDT_GreaterThanOrEqualTo(ByVal endDate As Date?)
        If endDate.HasValue Then
            Dim dqc As GalriVik.DataQueryCriteria
            dqc = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "End_DT"
            dqc.value = endDate
            dqc.op = GalriVik.DataqueryOps.GreaterThanOrEqualTo
            dqc.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        End If
    End Sub

    ''' <summary>
    ''' Builds the grouped test (Closed_YN &lt;&gt; "Y" OR Closed_YN IS NULL) from two criteria. The
    ''' null test is a separate branch, so rows with no Closed_YN value match as well as rows
    ''' holding any value other than "Y". There is no parameter, so each call adds the group.
    ''' </summary>
    Public Sub SetWhere_Closed_YN_IsNotY()
        Dim dqc As GalriVik.DataQueryCriteria
        dqc = MyBase.DataQuery.NewQueryCriteria
        ' StartParen here and EndParen on the second criterion bracket the pair, which keeps the
        ' OR inside the group instead of letting it mix with criteria added by other calls.
        dqc.StartParen = True
        dqc.colname = "Closed_YN"
        dqc.value = "Y"
        dqc.op = GalriVik.DataqueryOps.NotEqual
        ' _Or on the first criterion links it to the IsNull criterion created next; the two
        ' NewQueryCriteria calls must stay in this order for the parentheses to enclose both.
        dqc.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
        ' Reassigning dqc leaves the first criterion's fields as set above; from here on only the
        ' second criterion is changed.
        dqc = MyBase.DataQuery.NewQueryCriteria
        dqc.colname = "Closed_YN"
        ' No value is set, because an IsNull test compares against nothing.
        dqc.op = GalriVik.DataqueryOps.IsNull
        dqc.EndParen = True
    End Sub

    ''' <summary>
    ''' description - Pk column.
    ''' </summary>
    ''' <param name="value">TimePeriodID.</param>
    Public Sub SetWhere_Time_Period_ID_Equals(ByVal value As String)
        ' Null, empty and all-blank strings mean no filter; OrElse stops Trim from running on
        ' Nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Zero is treated like a blank. "0" or "0.00" passes IsNumeric, but CDbl gives 0, so no
        ' criterion is added. Any other number, such as "42", is converted with CDec and compared
        ' as a Decimal.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Time_Period_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, zero is accepted here, so "0" still adds a criterion. The original
    ''' string, not a converted number, is passed as the value, with data type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Time_Period_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Time_Period_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value argument of AddCriteria; the method takes no input and
    ''' adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Time_Period_ID_IsNull()
        m_DataQuery.AddCriteria("Time_Period_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Time_Period_ID_IsNotNull()
        m_DataQuery.AddCriteria("Time_Period_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - Start date
    ''' </summary>
    ''' <param name="value">StartDT.Date.</param>
    Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' IsDate and CDate parse with the current culture. A string such as a day/month form can
        ' therefore give a different date, or fail IsDate, on machines with other regional
        ' settings.
        If IsDate(value) Then
            ' No TruncDate is set here. SetWhere_Start_DT_DateTrunc builds the same Start_DT
            ' equals test but forces TruncDate to True.
            m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' description - Start date
    ''' </summary>
    ''' <param name="StartValue">StartDT.Date.</param>
    ''' <param name="EndValue">StartDT.Date.</param>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passes True for TruncDateField, so the two-argument form always sends TruncDate = True.
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' description - Start date
    ''' </summary>
    ''' <param name="StartValue">StartDT.Date.</param>
    ''' <param name="EndValue">StartDT.Date.</param>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only a blank StartValue ends the method early. EndValue may be Nothing or blank: IsDate
        ' returns False for it, and the method then takes the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        ' The branch taken, traced: if both strings are valid dates, a Between on Start_DT runs
        ' from StartValue to EndValue. If StartValue is valid and EndValue is "abc" or "", an
        ' equals test on StartValue alone is added. If StartValue is invalid, nothing is added,
        ' whatever EndValue holds.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Start_DT"
                .value = CDate(StartValue)
                ' The bounds are passed in the caller's order; nothing here swaps them when
                ' EndValue is earlier than StartValue.
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Start_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                ' DataType is set in this branch but not in the Between branch above; apart from
                ' that, both paths carry the same column and TruncDate.
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' description - Start date
    ''' </summary>
    ''' <param name="value">StartDT.Date.</param>
    Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
        ' Same blank and IsDate guards as SetWhere_Start_DT_Equals, but the criterion is built
        ' field by field so that TruncDate can be forced to True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Start_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed Date, so there is no parsing, blank check or skip, and every call adds a
    ''' criterion. The comparison is strict, so a Start_DT equal to value is not matched.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on a typed Date; for an inclusive upper bound given as a nullable date,
    ''' SetWhere_StartDT_LessThanOrEqualTo is the counterpart.
    ''' </summary>
    Public Sub SetWhere_Start_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - End date.
    ''' </summary>
    ''' <param name="value">EndDT.Date.</param>
    Public Sub SetWhere_End_DT_Equals(ByVal value As String)
        ' Same parse-and-skip rules as SetWhere_Start_DT_Equals, applied to End_DT.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsDate(value) Then
            m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' description - End date.
    ''' </summary>
    ''' <param name="StartValue">EndDT.Date.</param>
    ''' <param name="EndValue">EndDT.Date.</param>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Same default as the Start_DT overload: TruncDate is True unless the three-argument form
        ' is called.
        SetWhere_End_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' description - End date.
    ''' </summary>
    ''' <param name="StartValue">EndDT.Date.</param>
    ''' <param name="EndValue">EndDT.Date.</param>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same choice as SetWhere_Start_DT_Range: Between when both strings are dates, an equals
        ' test on StartValue when only it is a date, otherwise nothing. StartValue and EndValue
        ' are both bounds on End_DT, not the period's start and end.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "End_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "End_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' description - End date.
    ''' </summary>
    ''' <param name="value">EndDT.Date.</param>
    Public Sub SetWhere_End_DT_DateTrunc(ByVal value As String)
        ' Same as SetWhere_End_DT_Equals, except that TruncDate is forced to True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "End_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Strict comparison, so a row whose End_DT equals value is excluded;
    ''' SetWhere_EndDT_GreaterThanOrEqualTo gives the inclusive form for a nullable date.
    ''' </summary>
    Public Sub SetWhere_End_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_End_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds the null test on every call; it takes no input to skip on.
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_End_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - User who's Time Period it is. For Random Date Range timeperiods.
    ''' </summary>
    ''' <param name="value">UserID.</param>
    Public Sub SetWhere_UserID_Equals(ByVal value As String)
        ' Blank input adds no filter, so an omitted UserID leaves that column unfiltered instead
        ' of matching no rows.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' As with Time_Period_ID, "0" is skipped, so this method cannot filter for a UserID of
        ' zero.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub
    Public Sub SetWhere_UserID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsNumeric(value) Then
            ' As in the other GreaterThan methods taking strings, the unconverted string goes to
            ' AddCriteria, and zero and negative numbers are accepted.
            m_DataQuery.AddCriteria("UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub
    Public Sub SetWhere_UserID_IsNull()
        m_DataQuery.AddCriteria("UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserID_IsNotNull()
        m_DataQuery.AddCriteria("UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <param name="value">Creat_DT.Date.</param>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Creat_DT equals test with the same blank and IsDate skip rules as the other date Equals
        ' methods; no TruncDate is set.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' description - The date this Time Period was created.
    ''' </summary>
    ''' <param name="StartValue">Creat_DT.Date.</param>
    ''' <param name="EndValue">Creat_DT.Date.</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, as the other two-argument Range overloads do.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' description - The date this Time Period was created.
    ''' </summary>
    ''' <param name="StartValue">Creat_DT.Date.</param>
    ''' <param name="EndValue">Creat_DT.Date.</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same choice among Between, single-date equals, or nothing as the other Range overloads,
        ' here on Creat_DT.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' description - The date this Time Period was created.
    ''' </summary>
    ''' <param name="value">Creat_DT.Date.</param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Forces TruncDate to True on a Creat_DT equals test; an input that fails IsDate adds
        ' nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on a typed Date; every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than, so a Creat_DT equal to value is not matched.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - Person who created the time period.
    ''' </summary>
    ''' <param name="value">Creat_BY.</param>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Any non-blank string is accepted; a text column has no format check, and the value is
        ' passed on untrimmed, so " x" keeps its leading space.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' The trailing True is passed by the Contains, StartsWith, EndsWith and EqualsNoCase
        ' methods but not by plain Equals; it is the only difference between Equals and
        ' EqualsNoCase.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" for contains, "E" or empty for equals, "SW" for
    ''' starts-with, "EW" for ends-with, and "ENC" for equals with the trailing True. In Visual
    ''' Basic a Nothing string compares equal to String.Empty, so Nothing also takes the "E" branch.
    ''' An unlisted code such as "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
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
    End Sub
    ''' <summary>
    ''' Adds the null test on every call, independent of the text filters above.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - The date this Time Period was last modified.
    ''' </summary>
    ''' <param name="value">Mod_DT.Date.</param>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Mod_DT equals test with the same blank and IsDate skip rules as the other date Equals
        ' methods.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' description - The date this Time Period was last modified.
    ''' </summary>
    ''' <param name="StartValue">Mod_DT.Date.</param>
    ''' <param name="EndValue">Mod_DT.Date.</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True for the Mod_DT range.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' description - The date this Time Period was last modified.
    ''' </summary>
    ''' <param name="StartValue">Mod_DT.Date.</param>
    ''' <param name="EndValue">Mod_DT.Date.</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same three-way choice as the other Range overloads: Between, single-date equals on
        ' StartValue, or nothing when StartValue is not a date.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' description - The date this Time Period was last modified.
    ''' </summary>
    ''' <param name="value">Mod_DT.Date.</param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Same as SetWhere_Mod_DT_Equals, except that TruncDate is forced to True.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Typed Date, strict comparison, no skip: every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - Person who last modified this Time Period.
    ''' </summary>
    ''' <param name="value">Mod_BY.</param>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Plain equals on Mod_BY, without the trailing True that the EqualsNoCase form passes.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes and handling of empty or unlisted codes as SetWhere_Creat_BY, on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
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
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - If the time period is active or inactive.
    ''' </summary>
    ''' <param name="value">Activ_YN.</param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Activ_YN is handled as free text: any non-blank value, such as "Y", "N" or "yes", is
        ' passed on without checking its length or content.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Contains and the other pattern forms are accepted on this flag column just as on the
        ' text columns; each passes the trailing True.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option dispatch as SetWhere_Creat_BY: "C", "E" or empty, "SW", "EW", "ENC", with any
    ''' other code adding nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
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
    End Sub
    ''' <summary>
    ''' Matches only rows with no Activ_YN value; calling this and an Equals method on the same
    ''' query adds both criteria.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - This is a user-entered field. Posting has been closed for a period.
    ''' </summary>
    ''' <param name="value">Closed_YN.</param>
    Public Sub SetWhere_Closed_YN_Equals(ByVal value As String)
        ' Filters on a single value only. To keep rows that are not closed, including rows where
        ' Closed_YN is null, SetWhere_Closed_YN_IsNotY builds the grouped test instead.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Closed_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Closed_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Closed_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Closed_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes as the other string dispatchers; an empty or Nothing QueryOption gives the
    ''' plain equals form.
    ''' </summary>
    Public Sub SetWhere_Closed_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Closed_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Matches only null Closed_YN, which is one of the two branches that SetWhere_Closed_YN_IsNotY
    ''' groups with OR.
    ''' </summary>
    Public Sub SetWhere_Closed_YN_IsNull()
        m_DataQuery.AddCriteria("Closed_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Closed_YN_IsNotNull()
        m_DataQuery.AddCriteria("Closed_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - Number of hours to increment with value from spCreateDailyTimeActivity
    ''' </summary>
    ''' <param name="value">Hours_NR.</param>
    Public Sub SetWhere_Hours_NR_Equals(ByVal value As String)
        ' Blank input adds no Hours_NR filter.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' A filter for zero hours cannot be set here: "0" passes IsNumeric but is dropped by the
        ' CDbl check, while "1.5" becomes the Decimal 1.5.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Hours_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' Here "0" is kept, so a lower bound of zero can be applied even though the Equals method
    ''' ignores zero.
    ''' </summary>
    Public Sub SetWhere_Hours_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If IsNumeric(value) Then
            ' The string goes through unconverted, with data type "Decimal", as in the other
            ' GreaterThan methods that take strings.
            m_DataQuery.AddCriteria("Hours_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        Else
            Return
        End If
    End Sub
    Public Sub SetWhere_Hours_NR_IsNull()
        m_DataQuery.AddCriteria("Hours_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Hours_NR_IsNotNull()
        m_DataQuery.AddCriteria("Hours_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' description - want to do any adjustments in Ti
    ''' </summary>
    ''' <param name="value">Sent_To_Accounting_YN.</param>
    Public Sub SetWhere_Sent_To_Accounting_YN_Equals(ByVal value As String)
        ' Any non-blank value is accepted for this flag column, with no check for "Y" or "N".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Sent_To_Accounting_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Sent_To_Accounting_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Sent_To_Accounting_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Sent_To_Accounting_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same option codes and empty-code handling as SetWhere_Creat_BY, on Sent_To_Accounting_YN.
    ''' </summary>
    Public Sub SetWhere_Sent_To_Accounting_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Sent_To_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on every call; no other null-or-value grouping is built for this column,
    ''' unlike Closed_YN.
    ''' </summary>
    Public Sub SetWhere_Sent_To_Accounting_YN_IsNull()
        m_DataQuery.AddCriteria("Sent_To_Accounting_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sent_To_Accounting_YN_IsNotNull()
        m_DataQuery.AddCriteria("Sent_To_Accounting_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
