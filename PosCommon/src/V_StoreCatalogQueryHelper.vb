' Builds the filter conditions for a query over the store catalog view, one setter per column and
' comparison, all adding to the query object inherited from BaseQueryHelper. Every setter checks
' its input first and returns quietly when the value is missing, blank, not numeric or not a date,
' so a blank input adds no condition and raises no error. Numeric identifier columns are tagged
' "Decimal", the two date columns "DateTime" with range and day-truncation variants, and the other
' columns "String" with equality, pattern, list and null tests. Each call only adds to the shared
' query and returns nothing, so several setters called in a row add their conditions one after
' another.
Imports GalriVik.DataqueryOps
Imports GalriVik

''' <summary>
''' The base class supplies both m_DataQuery and the DataQuery property used below; this class adds
''' only the column-specific setters, and each quoted column name must match a column of the queried
''' view exactly, since nothing here checks it.
''' </summary>
Public Class V_StoreCatalogQueryHelper
    Inherits GalriVik.BaseQueryHelper


#Region "Store_Catalog_ID"
    ''' <summary>
    ''' Where [Store_Catalog_ID] =  [value]
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
        ' The OrElse chain short-circuits, so Trim never runs on Nothing and CDbl never runs on
        ' text that IsNumeric rejected, which would otherwise throw an InvalidCastException. A
        ' numeric zero is also skipped: "0" or "0.00" gives CDbl = 0 and adds no condition, so
        ' zero acts like an empty field.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not Microsoft.VisualBasic.IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' The text is turned into a Decimal before it is passed, to match the "Decimal" type tag;
        ' "42" becomes 42D. Input that passed IsNumeric but cannot become a Decimal would throw
        ' here rather than be skipped.
        m_DataQuery.AddCriteria("Store_Catalog_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Store_Catalog_ID] > [value]
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals setter, zero is accepted here, so "0" adds the condition "greater than
        ' 0" instead of being ignored.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not Microsoft.VisualBasic.IsNumeric(value) Then Return
        ' The raw string goes through unconverted and untrimmed, with only the "Decimal" tag as a
        ' type hint; " 7" is passed exactly as written, leading space included.
        m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", GreaterThan)
    End Sub

    ''' <summary>
    ''' Where [Store_Catalog_ID]  IN (list of values )
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must not be Nothing, because reading Count on Nothing throws a
        ' NullReferenceException. An empty list adds no condition, and a List's Count is never
        ' negative, so "<= 0" only ever matches zero.
        If values.Count <= 0 Then Exit Sub
        ' The criterion object comes from NewQueryCriteria and is filled in place; no AddCriteria
        ' call follows, and unlike the scalar setters no DataType is set on it.
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Store_Catalog_ID"
        c.op = InQuery
        ' Only the list reference is stored, not a copy, so if the caller changes the list after
        ' this call, the change shows up in the criterion's values.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Store_Catalog_ID] is null
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        ' String.Empty fills the value argument; only the operator differs between this setter and
        ' IsNotNull, and the "Decimal" tag matches the column's other setters.
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Store_Catalog_ID] is not  null
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Name_TX"
    ''' <summary>
    ''' Where [Name_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' The text guard rejects Nothing and strings that are empty after Trim, but the value
        ' passed on is the untrimmed original, so " abc " is matched with its spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' This is the three-argument AddCriteria overload, with neither the "String" tag nor the
        ' trailing True flag that EqualsNoCase passes; those two extra arguments are the only
        ' difference between the two setters.
        m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Name_TX] contains [value]
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass "String" plus a trailing True,
        ' so the pattern setters share whatever behavior that flag selects.
        m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Name_TX] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Same shape as Contains; only the StartsWith operator changes.
        m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Name_TX] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Same shape as Contains; only the EndsWith operator changes.
        m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Name_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Equality that carries the same trailing True flag as the pattern setters, unlike the
        ' plain three-argument Equals above.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Name_TX] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank check comes before the option is read, so a blank value adds nothing whatever
        ' QueryOption is.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Option codes are matched exactly: "C" contains, "E" or empty plain equality, "SW" starts
        ' with, "EW" ends with, "ENC" flagged equality. Any other code, such as "X", falls through
        ' every branch and adds no condition. A Nothing option compares equal to String.Empty
        ' under VB string equality, so it also takes the plain equality branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' The branch for "E", empty and Nothing uses the same three-argument call as
            ' SetWhere_Name_TX_Equals.
            m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" reaches this branch and gives the same condition as
            ' SetWhere_Name_TX_EqualsNoCase.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Name_TX] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Nothing throws on Count, and an empty list returns without adding a condition, the same
        ' as the other IN_List setters.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Name_TX"
        c.op = InQuery
        ' The caller's list is stored by reference; no DataType is set, so the "String" tag used
        ' by the other setters of this column is not applied here.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Name_TX] is null
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        ' No operand is supplied, and String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Name_TX] is not  null
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Parent_Store_Catalog_ID"
    ''' <summary>
    ''' Where [Parent_Store_Catalog_ID] =  [value]
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_Equals(ByVal value As String)
        ' The same guard as for Store_Catalog_ID: Nothing, blank, non-numeric and zero are all
        ' skipped, so "0" adds no parent condition at all. Filtering for rows that have no parent
        ' needs SetWhere_Parent_Store_Catalog_ID_IsNull instead.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not Microsoft.VisualBasic.IsNumeric(value) OrElse CDbl(value) = 0 Then Return
        ' Converted to Decimal before being passed, so "15" is stored as 15D under the "Decimal"
        ' tag.
        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Parent_Store_Catalog_ID] > [value]
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_GreaterThan(ByVal value As String)
        ' Zero passes this guard, so "0" yields "Parent_Store_Catalog_ID greater than 0".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not Microsoft.VisualBasic.IsNumeric(value) Then Return
        ' As with the catalog ID, the unconverted string is passed along with the "Decimal" tag.
        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", value, "Decimal", GreaterThan)
    End Sub

    ''' <summary>
    ''' Where [Parent_Store_Catalog_ID]  IN (list of values )
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must be non-Nothing; an empty list adds nothing.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Parent_Store_Catalog_ID"
        c.op = InQuery
        ' Stored by reference, with no DataType set on this criterion.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Parent_Store_Catalog_ID] is null
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IsNull()
        ' String.Empty fills the value slot; this is the way to select rows whose parent column is
        ' null, since the Equals setter ignores zero and blanks.
        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Parent_Store_Catalog_ID] is not  null
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_DT"
    ''' <summary>
    ''' Where [Creat_DT] =  [value]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate runs before CDate so that CDate never receives text it cannot parse. Both read
        ' the string using the current culture's date settings, so the same text can be accepted
        ' or rejected depending on machine settings.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Return
        ' The parsed Date is passed with the "DateTime" tag and TruncDate is not set, unlike in
        ' SetWhere_Creat_DT_DateTrunc.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Creat_DT] >=  [StartValue] and [Creat_DT] <= [EndValue]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always asks for truncation by forwarding True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Where [Creat_DT] >=  [StartValue] and [Creat_DT] <= [EndValue]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is blank-checked. EndValue may be Nothing or blank, because IsDate
        ' returns False for both and the code then falls to the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return

        ' Three outcomes: both strings parse, giving a Between on both dates; only the start
        ' parses, giving equality on the start date; the start does not parse, giving no condition
        ' even if the end does. For example, a valid start and an end of "" give an equality on
        ' the start.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Both branches fill a NewQueryCriteria object in place instead of calling
            ' AddCriteria, which is how the Endvalue and TruncDate settings are reached.
            Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            ' The Between branch sets no DataType, while the single-date branch below sets
            ' "DateTime".
            c.op = DataqueryOps.Between
            ' The caller's flag goes on the criterion unchanged, so False keeps the time part of
            ' the column in play.
            c.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            ' This is reached when only StartValue parses, so an end date that does not parse
            ' turns the range into an equality on the start date alone.
            Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ' Here the DataType is set explicitly, unlike in the Between branch above.
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Where trunc([Creat_DT]) =  [value]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' The same parse guard as Equals: text that is blank or not a date adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Return

        Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        c.colname = "Creat_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        ' TruncDate is forced True whatever the caller wants; this is the only difference from
        ' building the single-date branch of SetWhere_Creat_DT_Range with truncation on.
        c.TruncDate = True
        c.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' Where [Creat_DT] > [value]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' The parameter is a Date, a value type that can never be Nothing, so there is no guard;
        ' even an uninitialised Date adds a condition.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GreaterThan)
    End Sub

    ''' <summary>
    ''' Where [Creat_DT] < [value]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Same as GreaterThan but with LessThan, also without a guard or truncation.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", LessThan)
    End Sub

    ''' <summary>
    ''' where [Creat_DT] is null
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty fills the value slot under the "DateTime" tag.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Creat_DT] is not  null
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_BY"
    ''' <summary>
    ''' Where [Creat_BY] =  [value]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Text guard: Nothing or whitespace-only returns; any other value is passed untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Three-argument equality, without the "String" tag or the trailing True that EqualsNoCase
        ' adds.
        m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Creat_BY] contains [value]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Pattern match with "String" and the trailing True flag, the same as the other pattern
        ' setters.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Creat_BY] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Creat_BY] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Creat_BY] =  [value]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Equality that carries the True flag, unlike SetWhere_Creat_BY_Equals.
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Creat_BY] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value stops here before QueryOption is looked at.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option codes as the Name_TX dispatcher; an unrecognized code adds nothing, and
        ' Nothing or "" gives plain equality.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' The same call as SetWhere_Creat_BY_Equals, reached for "E", "" or Nothing.
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" gives the flagged equality, the same as SetWhere_Creat_BY_EqualsNoCase.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Creat_BY] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws on Count; an empty one returns quietly.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Creat_BY"
        c.op = InQuery
        ' The caller's list is stored as is, with no type tag set.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Creat_BY] is null
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Creat_BY] is not  null
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_DT"
    ''' <summary>
    ''' Where [Mod_DT] =  [value]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' The parse guard, as for Creat_DT: only text that IsDate accepts under the current
        ' culture goes on to CDate.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Return
        ' No truncation flag is set here, so this differs from SetWhere_Mod_DT_DateTrunc, which
        ' forces TruncDate.
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Mod_DT] >=  [StartValue] and [Mod_DT] <= [EndValue]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload forwards True for truncation.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Where [Mod_DT] >=  [StartValue] and [Mod_DT] <= [EndValue]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start is checked for blank; the end is judged by IsDate alone below.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return

        ' Both dates parse: Between with both bounds. Only the start parses: equality on the
        ' start. The start fails: no condition.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The criterion is filled in place through NewQueryCriteria, with no AddCriteria call,
            ' as in the Creat_DT range.
            Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            ' No DataType is assigned in this branch, unlike the single-date branch.
            c.op = DataqueryOps.Between
            ' Truncation follows the caller's flag, which is True when called through the
            ' two-argument overload.
            c.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            ' Reached when EndValue is blank, Nothing or unparseable while StartValue parses, so
            ' the range narrows to equality on the start date.
            Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            ' DataType is set to "DateTime" here only.
            c.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Where trunc([Mod_DT]) =  [value]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Blank or unparseable text adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsDate(value) Then Return

        Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        c.colname = "Mod_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        ' Truncation is always on here, whatever else is set.
        c.TruncDate = True
        c.DataType = "DateTime"

    End Sub

    ''' <summary>
    ''' Where [Mod_DT] > [value]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' The Date parameter cannot be Nothing, so the condition is added unconditionally.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GreaterThan)
    End Sub

    ''' <summary>
    ''' Where [Mod_DT] < [value]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' Unconditional, like GreaterThan, using LessThan.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", LessThan)
    End Sub

    ''' <summary>
    ''' where [Mod_DT] is null
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' String.Empty fills the value slot under the "DateTime" tag.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Mod_DT] is not  null
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_BY"
    ''' <summary>
    ''' Where [Mod_BY] =  [value]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Nothing or whitespace-only returns; other text goes on untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain equality through the three-argument overload.
        m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Mod_BY] contains [value]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Pattern setters for this column pass "String" and True, like those of every text column.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Mod_BY] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Mod_BY] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Mod_BY] =  [value]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality, differing from Equals only by the tag and the True argument.
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Mod_BY] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the call before the option is examined.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' "C", "E"/"" (and Nothing), "SW", "EW" and "ENC" are the only codes handled; anything
        ' else adds no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", empty or Nothing options.
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" gives the flagged equality.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Mod_BY] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws; an empty list returns without adding anything.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Mod_BY"
        c.op = InQuery
        ' The list reference is kept, so later edits by the caller still reach the criterion.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Mod_BY] is null
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Mod_BY] is not  null
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Activ_YN"
    ''' <summary>
    ''' Where [Activ_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' This flag column gets the full text setter set; nothing limits the value to particular
        ' letters, so "Yes" passes the guard just as "Y" does.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Exact match through the three-argument overload, no type tag or True flag.
        m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Activ_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains on this column uses the same "String" and True arguments as on free-text
        ' columns.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Activ_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Activ_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Activ_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality; use this or Equals depending on which AddCriteria form the caller
        ' needs.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Activ_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before dispatch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option table as the other text columns; an unknown code adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E", "" or Nothing give plain equality.
            m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" gives flagged equality.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Activ_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must be non-Nothing; when empty, no condition is added.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Activ_YN"
        c.op = InQuery
        ' Values are kept by reference and no DataType is set.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Activ_YN] is null
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Activ_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "URL_TX"
    ''' <summary>
    ''' Where [URL_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_URL_TX_Equals(ByVal value As String)
        ' Nothing or whitespace-only skips; the value is otherwise passed unchanged, leading and
        ' trailing spaces included.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain equality through the three-argument overload.
        m_DataQuery.AddCriteria("URL_TX", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [URL_TX] contains [value]
    ''' </summary>
    Public Sub SetWhere_URL_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and the True flag.
        m_DataQuery.AddCriteria("URL_TX", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [URL_TX] starts with [value]
    ''' </summary>
    Public Sub SetWhere_URL_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("URL_TX", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [URL_TX] ends with [value]
    ''' </summary>
    Public Sub SetWhere_URL_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("URL_TX", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [URL_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_URL_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality, matching how the pattern setters call AddCriteria.
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [URL_TX] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_URL_TX(ByVal value As String, ByVal QueryOption As String)
        ' Guard before dispatch; blank values never reach the option test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Dispatch on the exact option codes; unmatched codes add no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("URL_TX", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' The equality branch taken for "E", "" and Nothing.
            m_DataQuery.AddCriteria("URL_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("URL_TX", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("URL_TX", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" branch: flagged equality.
            m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [URL_TX] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_URL_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "URL_TX"
        c.op = InQuery
        ' The list is stored by reference with no type tag.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [URL_TX] is null
    ''' </summary>
    Public Sub SetWhere_URL_TX_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("URL_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [URL_TX] is not  null
    ''' </summary>
    Public Sub SetWhere_URL_TX_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("URL_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "UserName_TX"
    ''' <summary>
    ''' Where [UserName_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Equals(ByVal value As String)
        ' Nothing or blank returns; anything else is compared as given, without trimming.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Three-argument equality, without the True flag.
        m_DataQuery.AddCriteria("UserName_TX", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [UserName_TX] contains [value]
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with the "String" tag and True.
        m_DataQuery.AddCriteria("UserName_TX", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [UserName_TX] starts with [value]
    ''' </summary>
    Public Sub SetWhere_UserName_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("UserName_TX", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [UserName_TX] ends with [value]
    ''' </summary>
    Public Sub SetWhere_UserName_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("UserName_TX", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [UserName_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_UserName_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality, the same call shape as the pattern setters with the _Equals operator.
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [UserName_TX] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_UserName_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Codes "C", "E", "SW", "EW" and "ENC" are handled; "" and Nothing go to "E"; other codes
        ' add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality branch.
            m_DataQuery.AddCriteria("UserName_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality branch for "ENC".
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [UserName_TX] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws; an empty list returns without a condition.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "UserName_TX"
        c.op = InQuery
        ' The caller's list is kept by reference, with no DataType.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [UserName_TX] is null
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("UserName_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [UserName_TX] is not  null
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("UserName_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Password_TX"
    ''' <summary>
    ''' Where [Password_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_Password_TX_Equals(ByVal value As String)
        ' Nothing or blank returns; any other text is passed exactly as received.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Three-argument equality, the same shape as on the other text columns.
        m_DataQuery.AddCriteria("Password_TX", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Password_TX] contains [value]
    ''' </summary>
    Public Sub SetWhere_Password_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with the "String" tag and True, as on the other text columns.
        m_DataQuery.AddCriteria("Password_TX", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Password_TX] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Password_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Password_TX", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Password_TX] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Password_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Password_TX", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Password_TX] =  [value]
    ''' </summary>
    Public Sub SetWhere_Password_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality with "String" and True.
        m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Password_TX] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Password_TX(ByVal value As String, ByVal QueryOption As String)
        ' The blank guard runs first, so a blank value adds nothing whatever the option.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Same option table as the other text columns; unknown codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Password_TX", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("Password_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Password_TX", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Password_TX", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Password_TX] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Password_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws on Count; an empty list returns.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Password_TX"
        c.op = InQuery
        ' Stored by reference, without a type tag.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Password_TX] is null
    ''' </summary>
    Public Sub SetWhere_Password_TX_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Password_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Password_TX] is not  null
    ''' </summary>
    Public Sub SetWhere_Password_TX_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Password_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "ItemName_Editable_YN"
    ''' <summary>
    ''' Where [ItemName_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_Equals(ByVal value As String)
        ' The flag columns from here on all use the same text setters; the guard only rejects
        ' Nothing and whitespace-only input.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain equality through the three-argument overload.
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [ItemName_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [ItemName_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [ItemName_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [ItemName_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [ItemName_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before dispatch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option codes; anything unmatched adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E", "" and Nothing give plain equality.
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" gives flagged equality.
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [ItemName_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on a Nothing list; skips an empty one.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "ItemName_Editable_YN"
        c.op = InQuery
        ' The list is kept by reference.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [ItemName_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("ItemName_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [ItemName_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("ItemName_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Prices_Editable_YN"
    ''' <summary>
    ''' Where [Prices_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_Equals(ByVal value As String)
        ' Nothing or whitespace-only skips; the value is not trimmed before use.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain equality through the three-argument overload.
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Prices_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Prices_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Prices_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Prices_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Prices_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same dispatch; an unknown option adds no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Prices_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on a Nothing list; an empty list adds nothing.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Prices_Editable_YN"
        c.op = InQuery
        ' Kept by reference, with no DataType.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Prices_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Prices_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Prices_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Prices_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Costs_Editable_YN"
    ''' <summary>
    ''' Where [Costs_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_Equals(ByVal value As String)
        ' Nothing or blank returns; other values pass unchanged.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Costs_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Costs_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Costs_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Costs_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Costs_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value stops the call before dispatch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option table; unknown codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Costs_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on Nothing; returns on an empty list.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Costs_Editable_YN"
        c.op = InQuery
        ' The list is stored by reference.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Costs_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Costs_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Costs_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Costs_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "TargetMargin_Editable_YN"
    ''' <summary>
    ''' Where [TargetMargin_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_Equals(ByVal value As String)
        ' Nothing or whitespace-only skips; otherwise the raw value is used.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [TargetMargin_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [TargetMargin_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [TargetMargin_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [TargetMargin_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [TargetMargin_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' The blank check comes before the option test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same dispatch; an unrecognized option adds no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [TargetMargin_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on a Nothing list; an empty list adds nothing.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "TargetMargin_Editable_YN"
        c.op = InQuery
        ' The list is kept by reference, with no type tag.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [TargetMargin_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [TargetMargin_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ingredients_Editable_YN"
    ''' <summary>
    ''' Where [Ingredients_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_Equals(ByVal value As String)
        ' Nothing or blank returns; the value is used untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Ingredients_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Ingredients_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Ingredients_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Ingredients_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Ingredients_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before dispatch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option codes; others add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Ingredients_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on Nothing; an empty list adds no condition.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Ingredients_Editable_YN"
        c.op = InQuery
        ' Stored by reference.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Ingredients_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Ingredients_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "AllFields_Editable_YN"
    ''' <summary>
    ''' Where [AllFields_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_Equals(ByVal value As String)
        ' Nothing or blank returns; other text is passed as is.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [AllFields_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [AllFields_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [AllFields_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [AllFields_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [AllFields_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value stops here, before dispatch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option table; unknown codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [AllFields_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on a Nothing list; skips an empty one.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "AllFields_Editable_YN"
        c.op = InQuery
        ' The list is kept by reference, with no DataType.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [AllFields_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("AllFields_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [AllFields_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("AllFields_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "ItemNumbers_Editable_YN"
    ''' <summary>
    ''' Where [ItemNumbers_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_Equals(ByVal value As String)
        ' Nothing or whitespace-only skips; otherwise the untrimmed value is used.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [ItemNumbers_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [ItemNumbers_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [ItemNumbers_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [ItemNumbers_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [ItemNumbers_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option codes; an unknown code adds no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [ItemNumbers_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on Nothing; an empty list returns quietly.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "ItemNumbers_Editable_YN"
        c.op = InQuery
        ' Stored by reference.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [ItemNumbers_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [ItemNumbers_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "ScaleOptions_Editable_YN"
    ''' <summary>
    ''' Where [ScaleOptions_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_Equals(ByVal value As String)
        ' Nothing or blank returns; other values pass unchanged.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [ScaleOptions_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [ScaleOptions_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [ScaleOptions_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [ScaleOptions_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [ScaleOptions_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before dispatch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same dispatch; unmatched codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [ScaleOptions_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on a Nothing list; an empty list adds nothing.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "ScaleOptions_Editable_YN"
        c.op = InQuery
        ' Kept by reference, without a type tag.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [ScaleOptions_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [ScaleOptions_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Units_Editable_YN"
    ''' <summary>
    ''' Where [Units_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_Equals(ByVal value As String)
        ' Nothing or whitespace-only skips; otherwise the value is used untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("Units_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [Units_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [Units_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Units_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [Units_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [Units_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' The blank check precedes the option test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option table; others add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("Units_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [Units_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on Nothing; returns on an empty list.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "Units_Editable_YN"
        c.op = InQuery
        ' Stored by reference, with no DataType.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [Units_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("Units_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [Units_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("Units_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "VendorPartNo_Editable_YN"
    ''' <summary>
    ''' Where [VendorPartNo_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_Equals(ByVal value As String)
        ' The last column group follows the same text pattern: Nothing or blank returns, and other
        ' input is passed untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Plain three-argument equality.
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Where [VendorPartNo_Editable_YN] contains [value]
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains with "String" and True.
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", Contains, True)
    End Sub

    ''' <summary>
    ''' Where [VendorPartNo_Editable_YN] starts with [value]
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the StartsWith operator differs from Contains.
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", StartsWith, True)
    End Sub

    ''' <summary>
    ''' Where [VendorPartNo_Editable_YN] ends with [value]
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Only the EndsWith operator differs from Contains.
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", EndsWith, True)
    End Sub

    ''' <summary>
    ''' Where [VendorPartNo_Editable_YN] =  [value]
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Flagged equality.
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Where [VendorPartNo_Editable_YN] [BeginsWith,Contains,Equals,EndsWith] [value]  
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before dispatch.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' The same option codes as every other text column; an unknown code adds no condition.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' Plain equality for "E", "" and Nothing.
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Flagged equality for "ENC".
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where [VendorPartNo_Editable_YN] IN (list of values)
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Throws on a Nothing list; an empty list adds nothing.
        If values.Count <= 0 Then Exit Sub
        Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        c.colname = "VendorPartNo_Editable_YN"
        c.op = InQuery
        ' The list is stored by reference, so later changes by the caller carry over.
        c.StaticInValues = values
    End Sub

    ''' <summary>
    ''' where [VendorPartNo_Editable_YN] is null
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IsNull()
        ' String.Empty fills the value slot under the "String" tag.
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' where [VendorPartNo_Editable_YN] is not  null
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IsNotNull()
        ' Same call shape as IsNull, with the IsNotNull operator.
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
