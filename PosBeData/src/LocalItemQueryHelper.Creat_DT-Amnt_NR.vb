Imports System.Data.SQLite
Imports GalriVik
Partial Public Class LocalItemQueryHelper
    Inherits BaseQueryHelper

#Region "   Create_DT WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Creat_DT_DateTrunc(value)
    'Returns:           Nothing
    'Arguments:         value=Engine date as string, format determined by manager at runtime.
    'Comments:          Add date type equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Creat_DT_DateTrunc
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Nothing is tested before Trim, so a null value returns instead of throwing. IsDate is
        ' tested before CDate, so text that is not a date adds no condition rather than raising a
        ' conversion error.
        If value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse Not IsDate(value) _
            Then Return
        ' The criteria is filled field by field so that TruncDate can be set next to the equality
        ' op. The other Creat_DT methods go through AddCriteria and pass no such flag.
        Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        criteria.colname = "Creat_DT"
        ' CDate parses with the current culture, as IsDate did. The same text can therefore give a
        ' different day on a machine with another date order: "03/04" is 4 March under month-first
        ' and 3 April under day-first.
        criteria.value = CDate(value)
        criteria.op = DataqueryOps._Equals
        ' TruncDate asks for the date part of the value to be used in the compare, so the time of
        ' day in the input is not meant to narrow the match.
        criteria.TruncDate = True
        criteria.DataType = "DateTime"
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Creat_DT_GreaterThan(value)
    'Returns:           Nothing
    'Arguments:         value=Engine date.
    'Comments:          Add date greater than where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Creat_DT_GreaterThan
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' There is no guard here, because a Date cannot be Nothing. An unset Date is midnight on 1
        ' January of year 1, so passing one keeps every row whose Creat_DT is later than that
        ' minimum.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Creat_DT_IsNull()
    'Returns:           Nothing
    'Comments:          Add date NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Creat_DT_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Creat_DT_IsNull()
        ' This takes no input, so it always adds a condition. Nothing here checks for a condition
        ' already on Creat_DT, and calling it twice adds it twice.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region '   Creat_DT WhereClause Methods
#Region "   Mod_BY WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_BY_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_BY_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' A value that is blank or only whitespace adds no condition. A real value is passed on
        ' untrimmed, so " AB" is searched with its leading space.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This is the case-sensitive exact match. It differs from SetWhere_Mod_BY_EqualsNoCase
        ' only by the missing trailing True.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_BY_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_BY_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' The trailing True is the same flag that SetWhere_Mod_BY_EqualsNoCase passes for its
        ' no-case compare, so this pattern search runs with it too.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_BY_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_BY_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_BY_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_BY_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_BY_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_BY_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' The trailing True is what separates this call from the case-sensitive
        ' SetWhere_Mod_BY_Equals.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_BY(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_BY
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Whatever QueryOption holds, a blank or whitespace-only value returns before the option
        ' is looked at.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' Options are tested in this order and compared exactly, case included. An empty
        ' QueryOption, or Nothing (VB string equality treats it as empty), takes the exact,
        ' case-sensitive branch. Any other code, such as a lowercase "c" or a number, adds no
        ' condition and the call returns silently.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' This branch passes no trailing True, so the default option is case-sensitive, unlike
            ' "ENC".
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_BY_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_BY_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_BY_IsNull()
        ' Each call adds another null test on Mod_BY. Repeated calls are not merged here.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   Mod_BY WhereClause Methods
#Region "   Mod_DT WhereClause Methods"
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_DT_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=Engine date equivalence value as string, format determined by manager at runtime.
    'Comments:          Add date equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_DT_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' No TruncDate is set on this path, unlike SetWhere_Mod_DT_DateTrunc, so the parsed value
        ' is compared as CDate returns it, time part included.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse Not IsDate(value) _
            Then Return
        ' IsDate has already accepted the text, so CDate cannot throw here. Both read the text
        ' with the current culture's date order.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_DT_Range(StartValue, EndValue)
    'Returns:           Nothing
    'Arguments:         StartValue=Engine date equivalence value as string, format determined by manager at runtime.
    'Arguments:         EndValue=Engine date equivalence value as string, format determined by manager at runtime.
    'Comments:          Add date range where, column only use default date trunc compare.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_DT_Range
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes TruncDateField = True. Call the three-argument form
        ' to compare with the time part kept.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_DT_Range(StartValue, EndValue, TruncDateField)
    'Returns:           Nothing
    'Arguments:         StartValue=Engine date equivalence value as string, format determined by manager at runtime.
    'Arguments:         EndValue=Engine date equivalence value as string, format determined by manager at runtime.
    'Arguments:         TruncDateField=True to trunc SqlQuery applied date part of value.
    'Comments:          Add date range where, column only use default date trunc compare.
    '                       If TruncDateField = True then trunc SqlQuery applied date part of value.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_DT_Range
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only a blank or missing StartValue is rejected here. EndValue may be Nothing or blank:
        ' IsDate returns False for both, and the call then falls to the single-date branch below.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        ' There are three outcomes. Two dates give a range. A start date with a non-date end gives
        ' an equality on the start alone. A start that is not a date adds nothing, even when
        ' EndValue is a valid date. Start and end are not reordered, so a start later than the end
        ' is passed on as given.
        If IsDate(StartValue) _
                AndAlso IsDate(EndValue) _
            Then
            ' The criteria is built field by field because a range needs both value and Endvalue
            ' and a caller-chosen TruncDate.
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Mod_DT"
            ' Both ends are parsed with the current culture, so a day-first and a month-first
            ' machine can read the same pair of strings as different ranges.
            criteria.value = CDate(StartValue)
            criteria.Endvalue = CDate(EndValue)
            ' Endvalue carries the upper bound. Whether either end is inclusive is left to the rng
            ' op.
            criteria.op = DataqueryOps.Between
            '-- use basic trunc date part
            criteria.TruncDate = TruncDateField
        ElseIf Not IsDate(EndValue) _
                AndAlso IsDate(StartValue) _
            Then
            '-- use basic trunc date part
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Mod_DT"
            criteria.value = CDate(StartValue)
            ' With no usable end date, the range falls back to an equality on StartValue alone,
            ' still honouring the caller's TruncDateField.
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = TruncDateField
            criteria.DataType = "DateTime"
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_DT_DateTrunc(value)
    'Returns:           Nothing
    'Arguments:         value=Engine date as string, format determined by manager at runtime.
    'Comments:          Add date type equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_DT_DateTrunc
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse Not IsDate(value) _
            Then Return
        ' As with Creat_DT, the criteria is filled field by field so that TruncDate can be set.
        ' This is the path to use when only the calendar day should decide the match.
        Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        criteria.colname = "Mod_DT"
        ' The guard above ensures CDate receives text that IsDate accepted under the same culture.
        criteria.value = CDate(value)
        criteria.op = DataqueryOps._Equals
        criteria.TruncDate = True
        criteria.DataType = "DateTime"
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_DT_GreaterThan(value)
    'Returns:           Nothing
    'Arguments:         value=Engine date.
    'Comments:          Add date greater than where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_DT_GreaterThan
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' A Date argument cannot be Nothing, so no guard is needed. An unset Date, midnight on 1
        ' January of year 1, selects every row with a later Mod_DT.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Mod_DT_IsNull()
    'Returns:           Nothing
    'Comments:          Add date NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Mod_DT_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Mod_DT_IsNull()
        ' This always adds a condition, and calling it again adds a second identical null test.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region '   Mod_DT WhereClause Methods
#Region "   Activ_YN WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Activ_YN_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Activ_YN_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' A blank value is skipped, so this cannot be used to match an empty Activ_YN. Use
        ' SetWhere_Activ_YN_IsNull for a null test instead.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This is the case-sensitive exact match: no trailing True is passed, unlike the
        ' EqualsNoCase form.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Activ_YN_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Activ_YN_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' The pattern searches for Activ_YN all pass the same trailing True as the no-case
        ' equality.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Activ_YN_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Activ_YN_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Activ_YN_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Activ_YN_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Activ_YN_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Activ_YN_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Activ_YN(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Activ_YN
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This follows the same dispatch rules as SetWhere_Mod_BY. An empty or Nothing option
        ' gives a case-sensitive exact match, and an unrecognised code adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Activ_YN_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Activ_YN_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Activ_YN_IsNull()
        ' This always adds a condition, with no check for one already present on Activ_YN.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   Activ_YN WhereClause Methods
#Region "   UPC_TX WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_UPC_TX_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_UPC_TX_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        ' A whitespace-only barcode adds no condition. A real one is passed untrimmed, so leading
        ' or trailing spaces from a scanner take part in the compare.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This is a case-sensitive exact match on UPC_TX: no trailing True is passed.
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_UPC_TX_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_UPC_TX_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' A contains search passes the same trailing True as the no-case equality below.
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_UPC_TX_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_UPC_TX_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_UPC_TX_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_UPC_TX_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_UPC_TX_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_UPC_TX_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' The trailing True is the only difference from SetWhere_UPC_TX_Equals.
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_UPC_TX(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_UPC_TX
    'End Routine
    '***************************************************************
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' An empty or Nothing option gives a case-sensitive exact match here as well, and any code
        ' outside C, E, SW, EW and ENC adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_UPC_TX_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_UPC_TX_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_UPC_TX_IsNull()
        ' Each call appends another null test on UPC_TX.
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   UPC_TX WhereClause Methods
#Region "   Color WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Color_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Color_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        ' A blank Color adds no condition, so callers can pass an unfilled search box straight
        ' through.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This compare is case-sensitive, so "Red" and "red" differ here. Use
        ' SetWhere_Color_EqualsNoCase when they should match.
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Color_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Color_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This passes the same trailing True as the no-case equality, like every pattern search in
        ' this class.
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Color_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Color_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Color_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Color_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Color_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Color_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Color(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Color
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' An empty or Nothing option means a case-sensitive exact match. Unknown codes are ignored
        ' without error.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Color_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Color_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Color_IsNull()
        ' This adds a null test on Color on every call. Nothing here removes earlier Color
        ' conditions.
        m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   Color WhereClause Methods
#Region "   ItemType WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_ItemType_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_ItemType_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)
        ' A blank ItemType is skipped rather than matched against empty text.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This is case-sensitive: no trailing True is passed.
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_ItemType_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_ItemType_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_ItemType_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_ItemType_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_ItemType_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_ItemType_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_ItemType_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_ItemType_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_ItemType_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_ItemType(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_ItemType
    'End Routine
    '***************************************************************
    Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' The dispatch order and default are the same as for the other columns: empty or Nothing
        ' gives exact, case-sensitive matching, and unknown codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_ItemType_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_ItemType_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_ItemType_IsNull()
        ' This always adds a condition. Calling it twice adds a duplicate.
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   ItemType WhereClause Methods
#Region "   Dept WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Dept_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Dept_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' A blank Dept adds no condition. A real value keeps its spaces.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This is a case-sensitive exact match on Dept.
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Dept_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Dept_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Dept_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Dept_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Dept_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Dept_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Dept_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Dept_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Dept(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Dept
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' An empty or Nothing option selects the exact, case-sensitive compare. Any code outside
        ' the five listed adds no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Dept_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Dept_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Dept_IsNull()
        ' Each call appends a separate null test on Dept.
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   Dept WhereClause Methods
#Region "   Category WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Category_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Category_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        ' A whitespace-only Category adds no condition, so an unset filter leaves the query
        ' unchanged.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This is case-sensitive, with no trailing True.
        m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Category_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Category_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Category_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Category_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Category_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Category_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Category_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Category_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Category(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Category
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' The dispatch works as for the other columns: empty or Nothing means exact and
        ' case-sensitive, and unrecognised codes are ignored.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Category_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Category_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Category_IsNull()
        ' This always adds a condition, with no check for an existing Category condition.
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   Category WhereClause Methods
#Region "   Sub_Category WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Sub_Category_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equivalence where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Sub_Category_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Sub_Category_Equals(ByVal value As String)
        ' A blank Sub_Category adds no condition. A real value is passed untrimmed.
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' This is a case-sensitive exact match on Sub_Category.
        m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Sub_Category_Contains(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string contains(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Sub_Category_Contains
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Sub_Category_Contains(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.contains, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Sub_Category_StartsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string starts with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Sub_Category_StartsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Sub_Category_StartsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.startswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Sub_Category_EndsWith(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string ends with(LIKE) where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Sub_Category_EndsWith
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Sub_Category_EndsWith(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.endswith, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Sub_Category_EqualsNoCase(value)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Comments:          Add string equals no case where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Sub_Category_EqualsNoCase
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Sub_Category_EqualsNoCase(ByVal value As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Sub_Category(value, QueryOption)
    'Returns:           Nothing
    'Arguments:         value=String value
    'Arguments:         QueryOption=Query option:
    '                                          Value         Data match method
    '                           -------------------------------------------------------------------
    '                             "C" or         3           Match all records contain value(LIKE)
    '                             "E" or        Null, etc.   Match all match value only
    '                             "SW"          98           Match all records starting with value
    '                             "EW"          99           Match all records ending    with value
    '                             "ENC"                      Match all no case equal value
    'Comments:          Add string where, column only use more flexible compare option
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Sub_Category
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Sub_Category(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            Then Return
        ' An empty or Nothing option gives a case-sensitive exact match. Any other unknown code
        ' adds nothing and raises no error.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.endswith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Sub_Category_IsNull()
    'Returns:           Nothing
    'Comments:          Add string NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Sub_Category_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Sub_Category_IsNull()
        ' Each call appends another null test on Sub_Category.
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region '   Sub_Category WhereClause Methods
#Region "   Reg_Price_NR WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Reg_Price_NR_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=Decimal equivalence value as string.
    'Comments:          Add Decimal compare equals where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Reg_Price_NR_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        ' A zero value in any form IsNumeric accepts, such as "0" or "0.00", is treated as no
        ' filter. So an exact price of zero cannot be selected through this method. The checks
        ' must stay in this order: Nothing before Trim, and IsNumeric before CDbl, so that bad
        ' input returns instead of throwing.
        If value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 _
            Then Return
        ' CDec keeps the decimal value exact for the compare. Both IsNumeric and CDec follow the
        ' current culture, so "1,250.50" becomes 1250.50 under a culture that groups with commas
        ' and uses a point for decimals.
        m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Reg_Price_NR_GreaterThan(value)
    'Returns:           Nothing
    'Arguments:         value=Decimal as string.
    'Comments:          Add Decimal greater than where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Reg_Price_NR_GreaterThan
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        ' Unlike the Equals form, zero and negative values pass this guard. So "0" is a valid
        ' filter that keeps only prices above zero.
        If value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse Not IsNumeric(value) _
            Then Return
        ' The value is passed on as the original string, not converted with CDec as in the Equals
        ' form. "Decimal" is given as its data type.
        m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    '***************************************************************
    'Sub-Routine:       SetWhere_Reg_Price_NR_IsNull()
    'Returns:           Nothing
    'Comments:          Add Decimal NULL where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Reg_Price_NR_IsNull
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        ' This always adds a condition. A zero price is not null, so rows with Reg_Price_NR = 0
        ' are not selected by this test.
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region '   Reg_Price_NR WhereClause Methods
#Region "   Amnt_NR WhereClause Methods"

    '***************************************************************
    'Sub-Routine:       SetWhere_Amnt_NR_Equals(value)
    'Returns:           Nothing
    'Arguments:         value=Decimal equivalence value as string.
    'Comments:          Add Decimal compare equals where, column only.
    'End Sub-Routine:   LocalItemQueryHelper.SetWhere_Amnt_NR_Equals
    'End Routine
    '***************************************************************
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Same rules as the Reg_Price_NR equality: blank, non-numeric and zero values all add no
        ' condition. The order of the checks keeps Trim and CDbl from seeing input they would
        ' throw on.
        If value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse Not IsNumeric(value) _
                OrElse CDbl(value) = 0 _
            Then Return
        ' The guard above has already proved the text numeric, so CDec does not throw here. It
        ' parses with the current culture.
        m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

#End Region '   Amnt_NR WhereClause Methods

End Class
