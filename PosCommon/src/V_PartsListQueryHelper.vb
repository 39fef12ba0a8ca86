' Adds WHERE criteria for a parts-list query, one column per call, to the query object the base
' class exposes as m_DataQuery and DataQuery. Each public method takes a raw caller value, usually
' a string, and checks it first; blank, non-numeric or non-date input makes the call add nothing,
' so callers can pass unfiltered form fields straight in. Numeric columns offer equality (zero is
' ignored), greater-than, static IN lists and null tests. Text columns add contains, starts-with,
' ends-with, a flagged equality and a dispatcher keyed by a short option code. Two ID-list methods
' turn their lists into a comma-separated literal through ToSqlNumber, and the expiry-date column
' gets range and truncated-date variants.
Imports GalriVik

''' <summary>
''' The methods share no state of their own; every call only adds to the query the base class holds,
''' so any number of filters can be combined in any order before that query runs.
''' </summary>
Public Class V_PartsListQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Turns one caller-supplied ID into text that can sit inside a numeric IN list, giving either
    ''' a number in invariant form or the word NULL.
    ''' </summary>
    Private Shared Function ToSqlNumber(ByVal value As String) As String
        Dim number As Decimal
        ' NumberStyles.Float allows surrounding whitespace, a leading sign, a decimal point and an
        ' exponent, but not thousands separators. For example, " 12 " parses to 12, "-5" to -5,
        ' "1e3" to 1000, and "1,000" fails. The invariant culture means a comma is never read as a
        ' decimal point, whatever the server locale.
        If Decimal.TryParse(value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, number) Then
            ' Decimal keeps the scale it parsed, so "1.50" comes back as "1.50", always with a
            ' period as the separator.
            Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        ' Any input that does not parse, including Nothing or an empty string, becomes the literal
        ' NULL. The result is therefore never empty, which the list builders below depend on.
        Return "NULL"
    End Function

    ''' <summary>
    ''' Filters Item_ID to the given IDs by writing them out as a comma-separated literal list, not
    ''' by handing the list itself to the criterion. A Nothing or empty list adds no criterion at
    ''' all.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Item_IDs(ByVal ItemIDs As List(Of String))

        If Not ItemIDs Is Nothing Then
            If ItemIDs.Count > 0 Then
                Dim dc As DataQueryCriteria
                ' NewQueryCriteria supplies the criterion object; everything after this only sets
                ' its fields, and no separate call attaches it to the query here.
                dc = Me.DataQuery.NewQueryCriteria
                dc.colname = "Item_ID"
                dc.op = DataqueryOps.InQuery

                ' Each entry goes through ToSqlNumber, so only number text or NULL ends up in the
                ' list text.
                Dim csv As New System.Text.StringBuilder

                If ItemIDs.Count > 0 Then
                    ' The first ID is written with no leading separator. The loop then prefixes ",
                    ' " to each later one, so ["12", "7", "x"] gives "12, 7, NULL".
                    csv.Append(ToSqlNumber(ItemIDs.Item(0)))
                End If

                ' Starting at index 1 skips the entry already written above; with a single ID the
                ' loop body never runs.
                For i As Integer = 1 To ItemIDs.Count - 1
                    csv.Append(String.Format(", {0}", ToSqlNumber(ItemIDs.Item(i))))
                Next

                ' With the InQuery operator, the criterion carries the built text in
                ' NamedSubQuery, not in StaticInValues as the IN_List methods do.
                dc.NamedSubQuery = csv.ToString
                ' The criterion is set to combine with the others through AND.
                dc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same idea as the Item_ID list filter, but for Options_Value_ID, and it finds the first entry
    ''' by checking whether the buffer is still empty.
    ''' </summary>
    Public Sub SetWhere_Option_Value_ID_IN_Option_Value_IDs(ByVal OptionValueIDs As List(Of String))
        If Not OptionValueIDs Is Nothing Then
            If OptionValueIDs.Count > 0 Then
                Dim dc As DataQueryCriteria
                dc = Me.DataQuery.NewQueryCriteria
                dc.colname = "Options_Value_ID"
                dc.op = DataqueryOps.InQuery
                ' The empty buffer marks "nothing written yet". That works because ToSqlNumber
                ' never returns an empty string, so after the first entry dl is always non-empty.
                Dim dl As String = String.Empty
                For Each r As String In OptionValueIDs
                    ' From the second entry on, a separator goes in before the next value. For
                    ' example, ["3", "4"] gives "3" and then "3, 4".
                    If dl <> String.Empty Then
                        dl += ", "
                    End If
                    dl += ToSqlNumber(r)
                Next
                ' The finished text, such as "3, 4" or "NULL" for one unparseable entry, is stored
                ' as the criterion's NamedSubQuery.
                dc.NamedSubQuery = dl
                dc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            End If
        End If
    End Sub


    ''' <summary>
    ''' Numeric equality on Options_Value_ID. Checks run left to right with short-circuiting, so
    ''' Trim is never reached on Nothing, and CDbl only runs once IsNumeric has passed.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_Equals(value As String)
        ' to be consistent with old ASMX, values of zero will not be considered a meaningful value, do not add to query for zero value
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            ' CDec hands AddCriteria a Decimal, not the raw string. For example, "25" passes every
            ' check and is added as 25D, while "0" or "0.00" gives CDbl 0 and adds nothing.
            Me.m_DataQuery.AddCriteria("Options_Value_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Options_Value_ID. Unlike equality, zero is accepted here, so "0" adds
    ''' "greater than 0".
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_GreaterThan(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) Then
            ' The string value is passed unconverted, with the type name "Decimal" given alongside
            ' it.
            Me.m_DataQuery.AddCriteria("Options_Value_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN filter that gives the caller's list to the criterion as StaticInValues, with no per-item
    ''' parsing. values must not be Nothing because Count is read directly; an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Options_Value_ID"
            dc.op = DataqueryOps.InQuery
            ' The criterion is given the caller's list object itself, not a copy made here.
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Options_Value_ID. The value argument is String.Empty, so only the column, type
    ''' name and operator differ from the other calls.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Options_Value_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text equality on OptionValue. The check uses the trimmed value, but the untrimmed one is
    ''' what gets added, so " red " is matched with its spaces.
    ''' </summary>
    Public Sub SetWhere_OptionValue_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This plain equality passes no trailing flag, unlike EqualsNoCase below, which passes
            ' True to the same _Equals operator.
            Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on OptionValue. Whitespace-only input such as "   " is rejected by the Trim
    ''' test, and no criterion is added.
    ''' </summary>
    Public Sub SetWhere_OptionValue_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The contains, starts-with and ends-with variants all pass True as the last
            ' AddCriteria argument.
            Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with match on OptionValue, with the same blank check and the same trailing True as
    ''' Contains.
    ''' </summary>
    Public Sub SetWhere_OptionValue_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with match on OptionValue, following the same pattern as StartsWith.
    ''' </summary>
    Public Sub SetWhere_OptionValue_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as Equals, but with the trailing True that the pattern methods use.
    ''' </summary>
    Public Sub SetWhere_OptionValue_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the match kind from a short code: C contains, E or empty plain equality, SW
    ''' starts-with, EW ends-with, ENC flagged equality. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_OptionValue(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' String equality in VB treats Nothing as an empty string, so a QueryOption of Nothing
            ' fails this test and then matches the empty-string case of the next branch, giving
            ' plain equality.
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("OptionValue", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for OptionValue. The strings are passed as they are, and a Nothing list is
    ''' not allowed because Count is read first.
    ''' </summary>
    Public Sub SetWhere_OptionValue_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "OptionValue"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on OptionValue; the value slot is filled with String.Empty.
    ''' </summary>
    Public Sub SetWhere_OptionValue_IsNull()
        Me.m_DataQuery.AddCriteria("OptionValue", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_OptionValue_IsNotNull()
        Me.m_DataQuery.AddCriteria("OptionValue", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Equality on Options_Category_ID, with the same chain as the other ID equalities. For
    ''' example, "abc" stops at IsNumeric, and "7" is added as 7D.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_Equals(value As String)
        ' to be consistent with old ASMX, values of zero will not be considered a meaningful value, do not add to query for zero value
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Options_Category_ID. The numeric check is done here, but the original string
    ''' is what gets forwarded.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_GreaterThan(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Static IN list on Options_Category_ID. Entries are not parsed, so the ToSqlNumber conversion
    ''' used by the two list-building methods does not apply here.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Options_Category_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Options_Category_ID take no input and always add their criterion.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Options_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for Option_Category_Name_TX, laid out the same way as the OptionValue group:
    ''' blank input is skipped, and the value is forwarded untrimmed.
    ''' </summary>
    Public Sub SetWhere_Option_Category_Name_TX_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Option_Category_Name_TX_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Option_Category_Name_TX_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Option_Category_Name_TX_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Option_Category_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Option_Category_Name_TX using the same option codes: C, E or empty, SW, EW,
    ''' ENC. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Option_Category_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for Option_Category_Name_TX. The list must not be Nothing, and an empty list
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Option_Category_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Option_Category_Name_TX"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Option_Category_Name_TX, typed "String" like the other calls on this column.
    ''' </summary>
    Public Sub SetWhere_Option_Category_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Option_Category_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Option_Category_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Equality on Item_ID, with zero ignored. For example, "-3" passes, since only exactly zero is
    ''' dropped, and is added as -3D.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' to be consistent with old ASMX, values of zero will not be considered a meaningful value, do not add to query for zero value
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Item_ID. Any numeric string, including negatives and zero, is forwarded as
    ''' the raw string.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Item_ID IN filter that uses the caller's strings as given. For number parsing with a NULL
    ''' fallback, use SetWhere_Item_ID_IN_Item_IDs instead.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Item_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Item_ID, typed "Decimal" to match the column's other numeric calls.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for Name_TX. Each variant needs a value with at least one non-space character,
    ''' and a trimmed-away value means no filter is added.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Name_TX. Case matters when matching the code, so for example "c" is not "C"
    ''' under the default binary comparison and would add nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for Name_TX. The strings go in untouched, whitespace included.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Name_TX"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Name_TX, added with no input check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for Desc_TX, following the same pattern: plain equality with no flag, and the
    ''' pattern matches and EqualsNoCase with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Desc_TX. With QueryOption "EW" and value "bolt", it adds an EndsWith
    ''' criterion on "bolt" with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for Desc_TX. An empty list adds nothing, and Nothing must not be passed.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Desc_TX"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Desc_TX; IsNotNull below differs only in its operator.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Desc_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Equality on Adjust_Price_NR. Fractions are kept by CDec, so "2.5" is added as 2.5D, but a
    ''' price of exactly zero cannot be filtered through this method.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_Equals(value As String)
        ' to be consistent with old ASMX, values of zero will not be considered a meaningful value, do not add to query for zero value
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Adjust_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Adjust_Price_NR. "0" is accepted here, so this method can express "any
    ''' positive adjustment".
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_GreaterThan(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Adjust_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Static IN list on Adjust_Price_NR. The strings are not parsed to numbers here.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Adjust_Price_NR"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Adjust_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Adjust_Price_NR", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Adjust_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Adjust_Price_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Equality on Dept_ID. Whitespace-only and non-numeric input are skipped, as is zero.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)
        ' to be consistent with old ASMX, values of zero will not be considered a meaningful value, do not add to query for zero value
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Dept_ID, forwarding the string value once it passes the numeric check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Static IN list on Dept_ID; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Dept_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Dept_ID always add their criterion.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Equality on Category_ID. For example, "0" is ignored, while "15" is added as 15D.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)
        ' to be consistent with old ASMX, values of zero will not be considered a meaningful value, do not add to query for zero value
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Category_ID, with the same checks as the other numeric greater-than methods.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Static IN list on Category_ID, given the caller's list object as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Category_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Equality on Sub_Category_ID, with zero ignored by the CDbl test.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(value As String)
        ' to be consistent with old ASMX, values of zero will not be considered a meaningful value, do not add to query for zero value
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Sub_Category_ID, forwarding the raw string with the type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Static IN list on Sub_Category_ID. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Sub_Category_ID"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for UPC_TX. The value is treated as a string, not a number, so leading zeros in
    ''' a code such as "00123" are kept.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for UPC_TX. With code "SW", a partial code can be matched by its prefix.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for UPC_TX. The strings are passed as given, so leading zeros are kept.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "UPC_TX"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on UPC_TX.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for Color, with the same blank check and untrimmed forwarding as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Color_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Color_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Color_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Color_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Color. An empty code gives plain equality without the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Color(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for Color; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Color"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Color.
    ''' </summary>
    Public Sub SetWhere_Color_IsNull()
        Me.m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Color_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for ItemType, following the shared five-variant text pattern.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_ItemType_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_ItemType_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemType_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemType_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for ItemType. An unknown code falls into the empty Else branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_ItemType(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for ItemType.
    ''' </summary>
    Public Sub SetWhere_ItemType_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "ItemType"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on ItemType.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_ItemType_IsNotNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for Dept. This is the text column, separate from the numeric Dept_ID filters
    ''' above.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Dept_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Dept, using the same option codes as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Dept(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for Dept, handing the list over as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Dept"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        Me.m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Dept_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for Category, which is separate from the numeric Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Category_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Category_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Category. A value of Nothing or spaces adds nothing, whatever the code.
    ''' </summary>
    Public Sub SetWhere_Category(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for Category.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Category"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        Me.m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Text filters for Sub_Category, following the shared text pattern.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Equals(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_Contains(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_StartsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_EndsWith(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_EqualsNoCase(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Sub_Category, using the same codes and fallbacks as the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_Sub_Category(value As String, QueryOption As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If "C" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Contains, True)
            ElseIf "E" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals)
            ElseIf "SW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.Startswith, True)
            ElseIf "EW" = QueryOption Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf "ENC" = QueryOption Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Sub_Category", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Static IN list for Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dc As DataQueryCriteria
            dc = Me.DataQuery.NewQueryCriteria
            dc.colname = "Sub_Category"
            dc.op = DataqueryOps.InQuery
            dc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Sub_Category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_IsNull()
        Me.m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Sub_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub


    ''' <summary>
    ''' Exact equality on Product_Exp_DT. Only strings that IsDate accepts are converted with CDate
    ''' and added; anything else is skipped.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(value As String)
        If Not value Is Nothing _
           AndAlso Not String.IsNullOrEmpty(value.Trim()) _
           AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form that always truncates, forwarding to the overload below with
    ''' TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Chooses between three outcomes. A blank start adds nothing. Two valid dates add Between. A
    ''' valid start with a missing or invalid end adds equality on the start date. A non-blank start
    ''' that is not a date also adds nothing.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' ignore When startvalue is empty
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'nothing to do
            ' If start is not empty and end is empty, then this is looking for start value only
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Both ends parsed, so the criterion is built by hand to carry the Endvalue and
            ' TruncDate fields.
            Dim dc As DataQueryCriteria
            dc = Me.m_DataQuery.NewQueryCriteria
            dc.colname = "Product_Exp_DT"
            ' Start and end are set as given and not swapped, so their order is the caller's
            ' responsibility.
            dc.value = CDate(StartValue)
            dc.Endvalue = CDate(EndValue)
            dc.op = DataqueryOps.Between
            dc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Single-date branch. Unlike the Between branch, it also sets DataType to "DateTime".
            Dim dc As DataQueryCriteria
            dc = Me.m_DataQuery.NewQueryCriteria
            dc.colname = "Product_Exp_DT"
            dc.value = CDate(StartValue)
            dc.op = DataqueryOps._Equals
            dc.TruncDate = TruncDateField
            dc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Equality on Product_Exp_DT with TruncDate forced to True, whatever the caller has chosen
    ''' elsewhere.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(value As String)
        If Not value Is Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim()) _
            AndAlso IsDate(value) Then
            Dim dc As DataQueryCriteria
            dc = Me.m_DataQuery.NewQueryCriteria
            dc.colname = "Product_Exp_DT"
            dc.value = CDate(value)
            dc.op = DataqueryOps._Equals
            ' Unlike SetWhere_Product_Exp_DT_Equals, which goes through AddCriteria, this builds
            ' the criterion directly so that it can set TruncDate.
            dc.TruncDate = True
            dc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on Product_Exp_DT. It takes a DateTime, so no string check is needed and
    ''' the criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than on Product_Exp_DT. Pairing it with GreaterThan gives an open range, whereas
    ''' the Range method's Between is built differently.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Product_Exp_DT, with String.Empty as the value and "DateTime" as the type name.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub
    ''' <summary>
    ''' Not-null test on Product_Exp_DT, always added.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
    End Sub

End Class
