' Builds filter criteria for a query over transfer detail columns. There is one public SetWhere
' method per column and comparison, and each adds at most one criterion. Numeric columns offer
' Equals, GreaterThan, an IN list and null tests. Text columns add Contains, StartsWith, EndsWith,
' an Equals variant that passes an extra True flag, and a dispatcher keyed by a short option code.
' Date columns add Between ranges, TruncDate equality and typed bounds. Most setters check their
' input and silently add nothing when it is Nothing, blank or unparsable, so callers can pass raw
' field text to each setter they need. Nothing in the class reads, clears or replaces earlier
' criteria.
Imports GalriVik


''' <summary>
''' Holds no fields of its own; every setter works through m_DataQuery or DataQuery. Calling the
''' same setter twice with valid input therefore runs AddCriteria twice, for example two Item_ID
''' Equals calls with 5 and 7, because no setter looks at what was added before.
''' </summary>
Public Class V_TransferAdminDtlQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Same steps as SetWhere_Transfer_ID_IN_List further down: a non-empty list gets a criteria
    ''' object with InQuery and the list, and an empty list adds nothing. The list must not be
    ''' Nothing, because Count is read without a null check and would throw NullReferenceException.
    ''' </summary>
    Public Overloads Sub SetWhere_Transfer_ID_In(ByVal ids As List(Of String))
        If ids.Count > 0 Then
            ' Only colname, op and StaticInValues are set on the object returned by
            ' DataQuery.NewQueryCriteria for an IN test.
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Transfer_ID"
            crit.op = DataqueryOps.InQuery
            ' The list is assigned as given. No element is trimmed, parsed or checked for blanks
            ' here, unlike the single-value setters.
            crit.StaticInValues = ids
        End If
    End Sub
    ''' <summary>
    ''' Adds an equality test on Transfer_Dtl_ID only for a usable non-zero number. Trace: Nothing,
    ''' "" or "  " fail the first two checks; "abc" fails IsNumeric; "0" or "0.00" fail CDbl(value)
    ''' &lt;&gt; 0; " 42 " passes and becomes the Decimal 42. Every rejected case is a silent no-op,
    ''' so a zero id can never be requested through this method.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_Equals(value As String)
        ' AndAlso short-circuits, so value.Trim() runs only after the Nothing test and CDbl only
        ' after IsNumeric. With And instead, Nothing would throw NullReferenceException and "abc"
        ' would throw InvalidCastException.
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            ' The string is converted to Decimal before it is handed over, to match the "Decimal"
            ' type name passed alongside. A numeric string outside Decimal's range, such as
            ' "1E30", passes both checks and then throws OverflowException in this conversion.
            m_DataQuery.AddCriteria("Transfer_Dtl_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero and negative numbers are accepted here, so "0" and "-5" each
    ''' add a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string is passed as received, not as a Decimal, so " 7 " reaches AddCriteria
            ' with its spaces, together with the "Decimal" type name.
            m_DataQuery.AddCriteria("Transfer_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Restricts Transfer_Dtl_ID to a set of values given as strings. An empty list adds nothing,
    ''' and a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Transfer_Dtl_ID"
            ' InQuery with StaticInValues carries the whole list in one criteria object, so three
            ' ids give one IN test rather than three Equals tests.
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds a null test on Transfer_Dtl_ID. String.Empty goes in as
    ''' the value and "Decimal" as the type, like the other Transfer_Dtl_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull setter above. Nothing stops a caller from adding both for the same
    ''' column, since neither checks earlier criteria.
    ''' </summary>
    Public Sub SetWhere_Transfer_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Transfer_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same check chain as the Transfer_Dtl_ID equality. "15" adds an equality on the Decimal 15,
    ''' while "0" is dropped by the CDbl test and leaves Transfer_ID unfiltered.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_Equals(value As String)
        ' IsNumeric also accepts forms such as "1e3" or a leading sign. CDbl("1e3") is 1000, so
        ' that input passes the zero test and is converted for Transfer_ID.
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Transfer_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any numeric string, including "0". So "0" still adds a criterion here, while the
    ''' Equals setter above would add none.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Transfer_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same body as SetWhere_Transfer_ID_In near the top. Both exist, so a change to how one builds
    ''' its criterion has to be made in the other as well to keep their callers consistent.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Transfer_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no argument, so it is never skipped: each call adds a null test on Transfer_ID.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IsNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Transfer_ID_IsNotNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Item_ID equality. "-3" is numeric and non-zero, so it passes and is converted to -3, while
    ''' "0" or "" leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Lower bound on Item_ID, guarded only by the Nothing, blank and IsNumeric checks, so "0" is a
    ''' valid bound here.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Elements are not parsed or checked as numbers, unlike the single-value Item_ID setters. A
    ''' list holding "x" still produces a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on Item_ID on every call. There is no input, so there is no case in which
    ''' it is skipped.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Because zero is rejected, this setter cannot select a Qty_NR of exactly 0. "0.5" is non-zero
    ''' and passes as the Decimal 0.5.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passing "0" here is how to get a bound of zero on Qty_NR, since zero is accepted in this
    ''' setter even though Equals refuses it.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Qty_NR membership from a list of strings. The only check is that the list has at least one
    ''' entry.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Qty_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Qty_NR unconditionally, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Source_Location_ID for a non-zero number. "12.0" is converted to the Decimal
    ''' 12.0, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Source_Location_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text is passed unconverted. "1e2" is accepted by IsNumeric and reaches AddCriteria as
    ''' the string "1e2", not as 100.
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Source_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Set membership on Source_Location_ID. A one-element list still goes through InQuery, not
    ''' Equals.
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Source_Location_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Source_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Every call adds a not-null test on Source_Location_ID.
    ''' </summary>
    Public Sub SetWhere_Source_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same non-zero rule as the Source_Location_ID equality. "  " is caught by the Trim check
    ''' before IsNumeric runs.
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Destination_Location_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only the Nothing, blank and IsNumeric checks guard this bound, so a negative text such as
    ''' "-1" passes.
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Destination_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws NullReferenceException at Count. Callers with no selection should pass
    ''' an empty list, which adds nothing.
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Destination_Location_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Destination_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Destination_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Destination_Location_ID, regardless of what was added earlier for
    ''' that column.
    ''' </summary>
    Public Sub SetWhere_Destination_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Destination_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds the parsed Date through AddCriteria without setting TruncDate, which the DateTrunc and
    ''' Range setters below do set. Blank text, or text IsDate refuses such as "n/a", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' IsDate has already confirmed the string parses, so CType to Date uses the same
            ' culture-dependent parsing and does not fail on that input.
            m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form defaults TruncDateField to True, so a plain range call always asks for
    ''' TruncDate on the criterion it builds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds either a Between or a single-value criterion on Creat_DT. A blank or Nothing
    ''' StartValue adds nothing, even if EndValue is a valid date. If both parse, the result is
    ''' Between start and end. If only the start parses, the result is an equality on the start. An
    ''' unparsable start adds nothing. EndValue may be Nothing, because IsDate(Nothing) returns
    ''' False rather than throwing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (Not StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds are checked before either is converted, so the CType calls below cannot
            ' meet an unparsable end. The bounds are not reordered, so a start later than the end
            ' is passed as given.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' The object returned by m_DataQuery.NewQueryCriteria is filled in place through
                ' the With block. No AddCriteria call is made in either branch.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    ' TruncDate comes from the caller here, and is True when called through the
                    ' two-argument overload.
                    .TruncDate = TruncDateField
                End With
            ElseIf (IsDate(StartValue)) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True. This is the same criterion the range
    ''' setter builds when only a start date is given and TruncDateField is True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no parsing or blank check and every call
    ''' adds a criterion. An unassigned DateTime variable arrives as DateTime.MinValue and is added
    ''' as that bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Together with the GreaterThan setter, gives an open interval on Creat_DT as two separate
    ''' criteria. Neither sets TruncDate, unlike the Range setter.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test on Creat_DT, typed "DateTime" like the other Creat_DT criteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' String equality on Creat_BY, passed without the trailing True flag that the other string
    ''' operators add. Only a Nothing or whitespace-only value is rejected. Real input is sent
    ''' untrimmed, so " x " keeps its spaces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Creat_BY with the extra True argument. The guard tests value.Trim(), but the
    ''' untrimmed value is what gets sent.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Creat_BY, passing True like Contains and EndsWith.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True passed to AddCriteria, which
    ''' the Contains, StartsWith and EndsWith setters also pass.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to one of the string operators: "C" is Contains, "E" or empty is
    ''' Equals, "SW" is StartsWith, "EW" is EndsWith, and "ENC" is Equals with the True flag. Any
    ''' other code, for instance "X", adds nothing. A Nothing QueryOption compares equal to
    ''' String.Empty under VB's = on strings, so it selects plain Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The comparison uses =, so case handling follows the Option Compare setting in force.
            ' Codes are not trimmed, so " C" matches no branch.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values go through as raw strings. Blank entries inside the list are not removed, and only an
    ''' empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Creat_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Creat_BY with no input check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT through AddCriteria, with no TruncDate set. "yesterday" fails IsDate and
    ''' adds nothing, while a string IsDate accepts is converted by CType with the same parsing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Fixes TruncDateField at True. Use the three-argument form when TruncDate should be False.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Mod_DT range with the same four outcomes as the Creat_DT range: nothing for a blank start,
    ''' Between for two dates, equality on the start when only the start parses, and nothing when
    ''' the start does not parse.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (Not StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' If EndValue is "" or Nothing, IsDate returns False and control drops to the
            ' single-value branch below rather than to Between.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CType(StartValue, Date)
                    ' Endvalue is set only in this branch; the single-value branch leaves it
                    ' untouched.
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf (IsDate(StartValue)) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    ' TruncDateField is used here too, so calling the three-argument form with
                    ' False gives an equality on the start with TruncDate False.
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Mod_DT that always sets TruncDate to True, whatever any range call used.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No check: the DateTime arrives already typed, so every call adds a GreaterThan on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' LessThan on Mod_DT. With the GreaterThan setter above, two calls bound Mod_DT from both
    ''' sides as two separate criteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on Mod_DT every time it is called.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Mod_BY. Whitespace-only input is dropped, but spaces around real input
    ''' stay in the value sent.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Mod_BY. There is no minimum length, so a one-character value such as "a" still
    ''' adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Mod_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY equality that passes True as the fifth AddCriteria argument, unlike
    ''' SetWhere_Mod_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatch for Mod_BY, using the same table as the Creat_BY version. "SW" with
    ''' value "ad" gives a StartsWith criterion with the True flag. "sw" matches only under Option
    ''' Compare Text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY membership list. Duplicate entries in values are not removed here.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Mod_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_BY, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN with the text as given. No fixed set of codes is enforced, so any
    ''' non-blank string is accepted.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Activ_YN. As in every string setter here, the check trims but the sent value
    ''' does not.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Activ_YN. An unrecognised QueryOption leaves the query unchanged rather than
    ''' falling back to Equals, so a mistyped code silently drops this filter.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN membership. A list of two codes puts both in StaticInValues of one criteria object.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Activ_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Activ_YN each call.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Style_TX equality, sent without the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Style_TX, one criterion per call with the True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Style_TX with the True flag. The value is not trimmed, so a trailing space
    ''' stays part of the prefix.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the Style_TX Equals setter except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Style_TX dispatcher. QueryOption "E" and "ENC" both produce _Equals and differ only in
    ''' whether True is passed.
    ''' </summary>
    Public Sub SetWhere_Style_TX(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Style_TX list criterion. Entries are not validated, and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Style_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Size_TX equality. A value of only spaces counts as blank and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Size_TX_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Size_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX equality with the True flag, otherwise identical to the plain Equals setter.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Size_TX dispatcher. The value check runs before the code is looked at, so a blank value adds
    ''' nothing whatever QueryOption says.
    ''' </summary>
    Public Sub SetWhere_Size_TX(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is the only case skipped, so a list holding a single blank string still
    ''' produces a Size_TX criterion.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Size_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mfg_ID equality for a non-zero number. Fractional input such as "2.5" is not rejected and
    ''' becomes the Decimal 2.5.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Mfg_ID with the numeric string as received.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Mfg_ID membership from strings. The entries are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Mfg_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mfg_ID, never skipped.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Color_ID equality with the same checks as Mfg_ID: Nothing, blank, non-numeric and zero all
    ''' leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Color_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The string goes to AddCriteria with the type name "Decimal". This setter does no CType to
    ''' Decimal, unlike the Equals one.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Color_ID membership list, skipped only when it has no entries.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Color_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Color_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Vendor_Name_TX equality, sent without the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Vendor_Name_TX. This setter and the StartsWith and EndsWith variants below all
    ''' pass True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX dispatcher. "C" with value "ab" adds a Contains criterion for "ab", and "EW"
    ''' with the same value adds EndsWith instead.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX list, assigned without checking its entries.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Vendor_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Vendor_Name_TX, unconditional.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Color_Name_TX equality on the untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Color_Name_TX_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Color_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Color_Name_TX_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Color_Name_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Color_Name_TX dispatcher. Under Option Compare Binary the codes are case-sensitive, so "c"
    ''' matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Color_Name_TX membership; only an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Color_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Color_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Color_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ItemNum is handled as text, so "00123" is sent as that string, leading zeros included, not
    ''' as the number 123.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on ItemNum with the True flag. A single character is enough to add a criterion.
    ''' </summary>
    Public Sub SetWhere_ItemNum_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_ItemNum_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ItemNum_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' ItemNum equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' ItemNum dispatcher. "SW" with "AB" gives a StartsWith criterion for "AB", and "ENC" gives
    ''' Equals with True.
    ''' </summary>
    Public Sub SetWhere_ItemNum(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The ItemNum list is checked only for having entries; individual strings are not checked for
    ''' being blank.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "ItemNum"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on ItemNum with no input.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ref_Unit_CD is filtered as a Decimal here, so a textual code such as "EA" fails IsNumeric
    ''' and adds nothing, while "3" becomes the Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Ref_Unit_CD. Zero and negative strings pass.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Unit_CD membership. The entries are not checked as numbers here.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Ref_Unit_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ref_Unit_CD, added every time.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Name_TX equality without the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Name_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Name_TX dispatcher. Codes other than C, E, SW, EW, ENC or empty add nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Name_TX membership, assigned as given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SourceLocation is a text column separate from the numeric Source_Location_ID. This equality
    ''' sends the string as given.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on SourceLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on SourceLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_SourceLocation_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SourceLocation equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' SourceLocation dispatcher. A blank value adds nothing before the option code is even
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_SourceLocation(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SourceLocation", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' SourceLocation list criterion, built only for a non-empty list.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SourceLocation"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_SourceLocation_IsNull()
        m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on SourceLocation.
    ''' </summary>
    Public Sub SetWhere_SourceLocation_IsNotNull()
        m_DataQuery.AddCriteria("SourceLocation", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' DestinationLocation equality on the text as received; this text column is separate from
    ''' Destination_Location_ID.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on DestinationLocation with the True flag.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_DestinationLocation_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_DestinationLocation_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' DestinationLocation equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' DestinationLocation dispatcher. A Nothing QueryOption equals String.Empty under =, so it
    ''' gives plain Equals.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("DestinationLocation", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' DestinationLocation membership. A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "DestinationLocation"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_DestinationLocation_IsNull()
        m_DataQuery.AddCriteria("DestinationLocation", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on DestinationLocation, added on every call.
    ''' </summary>
    Public Sub SetWhere_DestinationLocation_IsNotNull()
        m_DataQuery.AddCriteria("DestinationLocation", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Picked_NR. Since zero is refused, a Picked_NR of exactly 0 cannot be requested
    ''' here, though an IN list containing "0" can.
    ''' </summary>
    Public Sub SetWhere_Picked_NR_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Picked_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Picked_NR. "0" is accepted and passed as the string "0".
    ''' </summary>
    Public Sub SetWhere_Picked_NR_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Picked_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Picked_NR membership; entries are not parsed.
    ''' </summary>
    Public Sub SetWhere_Picked_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Picked_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Picked_NR, added on every call.
    ''' </summary>
    Public Sub SetWhere_Picked_NR_IsNull()
        m_DataQuery.AddCriteria("Picked_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Picked_NR_IsNotNull()
        m_DataQuery.AddCriteria("Picked_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Wholesale_YN equality. Any non-blank string is accepted, not just a fixed set of codes.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Wholesale_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Wholesale_YN_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Wholesale_YN_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Wholesale_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Wholesale_YN dispatcher. "E" gives Equals without the flag, and "ENC" gives Equals with it.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Wholesale_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Wholesale_YN membership list, only checked for being non-empty.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Wholesale_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Wholesale_YN_IsNull()
        m_DataQuery.AddCriteria("Wholesale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Wholesale_YN.
    ''' </summary>
    Public Sub SetWhere_Wholesale_YN_IsNotNull()
        m_DataQuery.AddCriteria("Wholesale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Finished_YN equality, sent without the True flag.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Finished_YN_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Finished_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Finished_YN_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Finished_YN equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Finished_YN dispatcher. An unknown code leaves the query unchanged without any signal to the
    ''' caller.
    ''' </summary>
    Public Sub SetWhere_Finished_YN(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Finished_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Finished_YN membership; a list with one entry still uses InQuery.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Finished_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Finished_YN_IsNull()
        m_DataQuery.AddCriteria("Finished_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Finished_YN, unconditional.
    ''' </summary>
    Public Sub SetWhere_Finished_YN_IsNotNull()
        m_DataQuery.AddCriteria("Finished_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The column is written exactly as "category_id". Every setter here passes its column name as
    ''' a literal string, so keep that spelling when editing. "0" and blank input add nothing.
    ''' </summary>
    Public Sub SetWhere_category_id_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("category_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on category_id with the numeric string as received.
    ''' </summary>
    Public Sub SetWhere_category_id_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("category_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' category_id membership, skipped only for an empty list.
    ''' </summary>
    Public Sub SetWhere_category_id_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "category_id"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on category_id on every call.
    ''' </summary>
    Public Sub SetWhere_category_id_IsNull()
        m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_category_id_IsNotNull()
        m_DataQuery.AddCriteria("category_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category_Name_Tx equality on the untrimmed text.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Tx_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Category_Name_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Tx_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_Tx_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_Name_Tx_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Category_Name_Tx equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Tx_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Category_Name_Tx dispatcher. "EW" with "ware" adds an EndsWith criterion for "ware".
    ''' </summary>
    Public Sub SetWhere_Category_Name_Tx(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Category_Name_Tx list, assigned without entry checks.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Category_Name_Tx"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Category_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Category_Name_Tx.
    ''' </summary>
    Public Sub SetWhere_Category_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Dept_ID equality for a non-zero number. "7" becomes the Decimal 7, and "0" or "  " adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Dept_ID with the string as received; zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Dept_ID membership list.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Dept_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Dept_ID, never skipped.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept_Name_Tx equality without the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Dept_Name_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_Tx_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_Tx_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Dept_Name_Tx equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dept_Name_Tx dispatcher using the shared C, E, SW, EW, ENC code table.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dept_Name_Tx membership, skipped only when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Dept_Name_Tx"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Dept_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Dept_Name_Tx.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ref_Transfer_Sts_CD is filtered as text, unlike Ref_Unit_CD, so a non-numeric code is
    ''' accepted here.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Ref_Transfer_Sts_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Transfer_Sts_CD_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Transfer_Sts_CD_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Transfer_Sts_CD equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Transfer_Sts_CD dispatcher. An empty QueryOption gives plain Equals on the given code.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ref_Transfer_Sts_CD membership. Several codes can be matched with one criteria object.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Ref_Transfer_Sts_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Ref_Transfer_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Ref_Transfer_Sts_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Transfer_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Transfer_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on the column spelled Tranfer_Name_TX. The literal must keep that spelling to
    ''' address the same column as the other Tranfer_Name_TX setters.
    ''' </summary>
    Public Sub SetWhere_Tranfer_Name_TX_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Tranfer_Name_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tranfer_Name_TX_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Tranfer_Name_TX_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Tranfer_Name_TX_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Tranfer_Name_TX equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Tranfer_Name_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Tranfer_Name_TX dispatcher. A blank value is rejected before any code comparison.
    ''' </summary>
    Public Sub SetWhere_Tranfer_Name_TX(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Tranfer_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Tranfer_Name_TX membership list.
    ''' </summary>
    Public Sub SetWhere_Tranfer_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Tranfer_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Tranfer_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Tranfer_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Tranfer_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Tranfer_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tranfer_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Source_Warehouse_ID equality. Zero and non-numeric input add nothing, and "4" becomes the
    ''' Decimal 4.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Source_Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Source_Warehouse_ID; negatives and zero pass.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Source_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Source_Warehouse_ID membership; entries are not parsed.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Source_Warehouse_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Source_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Source_Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Source_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Source_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Destination_Warehouse_ID equality with the same non-zero rule as the source warehouse id.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Destination_Warehouse_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Destination_Warehouse_ID with the string as received.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Destination_Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Destination_Warehouse_ID membership; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Destination_Warehouse_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Destination_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Destination_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Destination_Warehouse_ID.
    ''' </summary>
    Public Sub SetWhere_Destination_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Destination_Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' SourceWarehouseQty equality. An exact quantity of 0 cannot be requested because "0" fails
    ''' the CDbl test.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseQty_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("SourceWarehouseQty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on SourceWarehouseQty. "0" is accepted here, so this setter is the way to bound
    ''' the quantity at zero.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseQty_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("SourceWarehouseQty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' SourceWarehouseQty membership list of strings.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseQty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SourceWarehouseQty"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SourceWarehouseQty_IsNull()
        m_DataQuery.AddCriteria("SourceWarehouseQty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on SourceWarehouseQty.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseQty_IsNotNull()
        m_DataQuery.AddCriteria("SourceWarehouseQty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on the column spelled SourceWarehouseOrderMuliple; the literal must keep that
    ''' spelling. "6" becomes the Decimal 6.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseOrderMuliple_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("SourceWarehouseOrderMuliple", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on SourceWarehouseOrderMuliple, passing the text unconverted.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseOrderMuliple_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("SourceWarehouseOrderMuliple", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' SourceWarehouseOrderMuliple membership.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseOrderMuliple_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SourceWarehouseOrderMuliple"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SourceWarehouseOrderMuliple_IsNull()
        m_DataQuery.AddCriteria("SourceWarehouseOrderMuliple", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on SourceWarehouseOrderMuliple.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseOrderMuliple_IsNotNull()
        m_DataQuery.AddCriteria("SourceWarehouseOrderMuliple", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' SourceWarehouseMinOrder equality. Non-zero numbers only, so "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseMinOrder_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("SourceWarehouseMinOrder", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on SourceWarehouseMinOrder; zero is accepted.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseMinOrder_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("SourceWarehouseMinOrder", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' SourceWarehouseMinOrder membership list.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseMinOrder_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SourceWarehouseMinOrder"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_SourceWarehouseMinOrder_IsNull()
        m_DataQuery.AddCriteria("SourceWarehouseMinOrder", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on SourceWarehouseMinOrder.
    ''' </summary>
    Public Sub SetWhere_SourceWarehouseMinOrder_IsNotNull()
        m_DataQuery.AddCriteria("SourceWarehouseMinOrder", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' DestWarehouseQty equality. "2.75" passes and becomes the Decimal 2.75, while "0" is dropped.
    ''' </summary>
    Public Sub SetWhere_DestWarehouseQty_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("DestWarehouseQty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on DestWarehouseQty with the raw numeric string.
    ''' </summary>
    Public Sub SetWhere_DestWarehouseQty_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("DestWarehouseQty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' DestWarehouseQty membership; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_DestWarehouseQty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "DestWarehouseQty"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_DestWarehouseQty_IsNull()
        m_DataQuery.AddCriteria("DestWarehouseQty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on DestWarehouseQty.
    ''' </summary>
    Public Sub SetWhere_DestWarehouseQty_IsNotNull()
        m_DataQuery.AddCriteria("DestWarehouseQty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Case_Qty_NR equality for a non-zero number.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Case_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Case_Qty_NR; zero and negatives pass IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Case_Qty_NR membership list.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Case_Qty_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Case_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Order_Multiple_NR equality. "12" becomes the Decimal 12, and blank or zero input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Order_Multiple_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Order_Multiple_NR with the text as received.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_Multiple_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Order_Multiple_NR membership.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Order_Multiple_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Order_Multiple_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Order_Multiple_NR.
    ''' </summary>
    Public Sub SetWhere_Order_Multiple_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_Multiple_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Skid_NR equality for a non-zero number.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Skid_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Skid_NR; "0" is a valid bound here.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Skid_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Skid_NR membership list, entries not validated.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Skid_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Skid_NR_IsNull()
        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Skid_NR.
    ''' </summary>
    Public Sub SetWhere_Skid_NR_IsNotNull()
        m_DataQuery.AddCriteria("Skid_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ordered_NR equality. An exact 0 cannot be requested because the CDbl test drops it.
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Ordered_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Ordered_NR with the string passed as is.
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ordered_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Ordered_NR membership.
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Ordered_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ordered_NR_IsNull()
        m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Ordered_NR.
    ''' </summary>
    Public Sub SetWhere_Ordered_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ordered_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Oldest_Received_DT through AddCriteria, without TruncDate. Text that IsDate
    ''' refuses adds nothing.
    ''' </summary>
    Public Sub SetWhere_Oldest_Received_DT_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Oldest_Received_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True for the Oldest_Received_DT range.
    ''' </summary>
    Public Sub SetWhere_Oldest_Received_DT_Range(ByVal StartValue As String, EndValue As String)
        SetWhere_Oldest_Received_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Oldest_Received_DT range. A blank start adds nothing, two dates give Between, a parsable
    ''' start with an unusable end gives an equality on the start, and an unparsable start adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Oldest_Received_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (Not StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both strings must pass IsDate before Between is chosen; EndValue is never trimmed or
            ' tested for Nothing separately.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Oldest_Received_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf (IsDate(StartValue)) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Oldest_Received_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Oldest_Received_DT equality with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Oldest_Received_DT_DateTrunc(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Oldest_Received_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Typed bound with no checks; every call adds a GreaterThan on Oldest_Received_DT.
    ''' </summary>
    Public Sub SetWhere_Oldest_Received_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Oldest_Received_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Typed upper bound on Oldest_Received_DT, added as its own criterion.
    ''' </summary>
    Public Sub SetWhere_Oldest_Received_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Oldest_Received_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Oldest_Received_DT_IsNull()
        m_DataQuery.AddCriteria("Oldest_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Oldest_Received_DT.
    ''' </summary>
    Public Sub SetWhere_Oldest_Received_DT_IsNotNull()
        m_DataQuery.AddCriteria("Oldest_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Min_Order_Qty equality for a non-zero number; "0" leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Min_Order_Qty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Min_Order_Qty; zero passes.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Order_Qty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Min_Order_Qty membership list.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Min_Order_Qty"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Min_Order_Qty_IsNull()
        m_DataQuery.AddCriteria("Min_Order_Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on Min_Order_Qty.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Min_Order_Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Last_Received_DT through AddCriteria, with no TruncDate flag set.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Last_Received_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument Last_Received_DT range, always with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Range(ByVal StartValue As String, EndValue As String)
        SetWhere_Last_Received_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Last_Received_DT range with the same outcomes as the other date ranges. For example, a
    ''' parsable start and an empty end give an equality on the start with the caller's TruncDate
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_Range(ByVal StartValue As String, EndValue As String, TruncDateField As Boolean)
        If (Not StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Filled in place on the object from m_DataQuery.NewQueryCriteria, with both
                ' bounds converted by CType after IsDate has accepted them.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Last_Received_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf (IsDate(StartValue)) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Last_Received_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Last_Received_DT equality with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_DateTrunc(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Last_Received_DT"
                .value = CType(value, Date)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Every call adds a GreaterThan on Last_Received_DT; the DateTime needs no parsing.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Typed upper bound on Last_Received_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Last_Received_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Last_Received_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Last_Received_DT.
    ''' </summary>
    Public Sub SetWhere_Last_Received_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Received_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on SubCategory_Name_Tx, a text column separate from the numeric Sub_Category_ID
    ''' below.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on SubCategory_Name_Tx with the True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_Contains(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_StartsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_SubCategory_Name_Tx_EndsWith(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SubCategory_Name_Tx equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_EqualsNoCase(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' SubCategory_Name_Tx dispatcher. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx(value As String, QueryOption As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SubCategory_Name_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' SubCategory_Name_Tx membership; only an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SubCategory_Name_Tx"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_SubCategory_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds a not-null test on SubCategory_Name_Tx.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("SubCategory_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sub_Category_ID equality for a non-zero number. "9" becomes the Decimal 9.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan on Sub_Category_ID with the numeric string unconverted.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
        If (Not value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Sub_Category_ID membership from strings.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Sub_Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Sub_Category_ID, added on every call.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
End Class
