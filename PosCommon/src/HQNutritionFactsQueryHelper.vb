''' <summary>
''' Collects WHERE-clause criteria for a fixed set of named columns on the m_DataQuery object
''' inherited from GalriVik.BaseQueryHelper. Each setter takes caller input, mostly strings such as
''' those typed into a search field, and checks it. If the input passes, the setter adds one
''' criterion carrying a column name, a value, a type tag of "Decimal", "String" or "DateTime", and
''' a DataqueryOps operator. If the input is blank or fails its check, the setter adds nothing.
''' Numeric columns convert through CDec, date columns through CDate, and text columns pass the
''' string on unchanged. The setters keep no state of their own, so criteria build up on the shared
''' query object in whatever order the caller invokes them, and nothing here removes a criterion
''' once it is added.
''' </summary>
Public Class HQNutritionFactsQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ' Column Nutrition_Facts_ID
    Public Sub SetWhere_Nutrition_Facts_ID_Equals(value As String)
        ' The guard uses short-circuit AndAlso, so Trim is never called on Nothing. A
        ' whitespace-only string, or text that IsNumeric rejects such as "12a", leaves the query
        ' unchanged. The trimmed copy is used only for the emptiness test; the untrimmed string is
        ' what reaches CDbl and CDec, and both accept surrounding spaces, so " 42 " filters on 42.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Zero is treated as "no filter": "0", "0.0" and "-0" all give a CDbl result of 0 and
            ' skip the criterion, so this setter can never add an equality test against zero.
            If CDbl(value) <> 0 Then
                ' CDec turns the text into a Decimal, so the criterion carries a numeric value
                ' that matches its "Decimal" tag. For example, "7.50" is passed as 7.5D.
                Me.m_DataQuery.AddCriteria("Nutrition_Facts_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, this one has no zero check. "0" passes IsNumeric and adds a
    ''' greater-than criterion with value "0".
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The raw string, not a converted number, goes to AddCriteria with the "Decimal" tag,
            ' so any conversion of it happens inside the query object, and surrounding spaces are
            ' passed on as typed.
            Me.m_DataQuery.AddCriteria("Nutrition_Facts_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion over a caller-supplied list of values for this column.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_IN_List(values As List(Of String))
        ' An empty list adds nothing. The list is not tested for Nothing first, so passing Nothing
        ' throws NullReferenceException at the Count check.
        If values.Count > 0 Then
            ' The criterion comes from DataQuery.NewQueryCriteria and is configured field by
            ' field. Unlike the single-value setters, no AddCriteria call is made here and no type
            ' tag such as "Decimal" is set.
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Nutrition_Facts_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' List items are not trimmed or checked with IsNumeric, so every string in the list
            ' reaches StaticInValues exactly as given, numeric or not.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so every call adds a null test on the column, unlike the
    ''' value setters, which can skip.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Also unconditional; it uses the same "Decimal" tag as the other setters for this column,
    ''' with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Item_ID
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' The same guard as for Nutrition_Facts_ID: Nothing, a whitespace-only string or
        ' non-numeric text leaves the query untouched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' "0" or any numeric text equal to zero is skipped here too, so a zero Item_ID cannot
            ' be requested through this setter.
            If CDbl(value) <> 0 Then
                ' The value goes through CDec before AddCriteria, so "15" becomes 15D and is
                ' tagged "Decimal".
                Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here because only IsNumeric gates the call; "0" adds a greater-than
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' As with the other GreaterThan setters, the string is handed over unconverted, with
            ' the "Decimal" tag.
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored; a Nothing list fails at Count. The items are carried as given,
    ''' without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The list becomes the criterion's StaticInValues. No operator other than InQuery and
            ' no data type are set on this path.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Item_ID; calling it together with SetWhere_Item_ID_IsNotNull adds
    ''' both criteria, since neither checks for the other.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Item_ID with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Ref_Nutrition_Facts_ID
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_Equals(value As String)
        ' Numeric guard, identical to the other ID columns: Nothing, a blank string or non-numeric
        ' text adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The zero check means "0" is read as "no filter" rather than as a search for the
            ' value zero.
            If CDbl(value) <> 0 Then
                ' CDec conversion gives a Decimal value, so "3" becomes 3D for the
                ' "Decimal"-tagged equality criterion.
                Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' There is no zero check, so "0" adds a greater-than-zero criterion; the string is passed
    ''' unconverted.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Empty lists add nothing, Nothing lists throw at Count, and the items are not validated as
    ''' numbers.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Nutrition_Facts_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null tests on Ref_Nutrition_Facts_ID take no input and cannot be skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Value_TX
    Public Sub SetWhere_Value_TX_Equals(value As String)
        ' Text columns have no type check. Once the trimmed value is non-empty, the original
        ' string is passed with its spaces, so " abc " is sent as " abc ", not "abc".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No trailing argument is given to AddCriteria here. The Contains, StartsWith,
            ' EndsWith and EqualsNoCase setters for this column all pass True.
            Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Value_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True argument is shared with StartsWith, EndsWith and EqualsNoCase;
            ' plain Equals omits it.
            Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Value_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The same guard and trailing True as Contains; only the operator differs.
            Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Value_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The same pattern again, with the EndsWith operator.
            Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Value_TX_Equals only by the trailing True argument; the operator is
    ''' the same _Equals.
    ''' </summary>
    Public Sub SetWhere_Value_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" is Contains, "E" or empty is Equals, "SW" is
    ''' StartsWith, "EW" is EndsWith, and "ENC" is Equals with the trailing True. The codes are
    ''' compared exactly, so "c", "e" or " E" match no branch and the call adds nothing.
    ''' </summary>
    Public Sub SetWhere_Value_TX(value As String, QueryOption As String)
        ' The value guard runs before the code is examined, so a blank value adds nothing,
        ' whatever QueryOption holds.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws at Count. The strings are carried
    ''' untrimmed into StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Value_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Value_TX with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test; no input is read.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Percentage_Value_TX
    Public Sub SetWhere_Percentage_Value_TX_Equals(value As String)
        ' As with every text column, whitespace-only input is skipped but the untrimmed string is
        ' what reaches AddCriteria.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the trailing argument, like the other pattern-style text setters.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Percentage_Value_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Percentage_Value_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals operator plus the trailing True, as opposed to the bare Equals setter above.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same code dispatch as SetWhere_Value_TX: "C", "E"/empty/Nothing, "SW", "EW", "ENC"; any
    ''' other code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty lists add nothing; a Nothing list fails at Count.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Percentage_Value_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Percentage_Value_TX.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Percentage_Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Percentage_Value_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Percentage_Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Creat_DT
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' IsDate gates CDate, so text that cannot be read as a date adds nothing instead of
        ' throwing. Both functions follow the current culture's date rules, so the same string can
        ' parse differently, or fail, under other regional settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' The parsed value is compared with _Equals without setting any truncation flag.
            ' SetWhere_Creat_DT_DateTrunc is the variant that sets TruncDate.
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form forwards with TruncDateField set to True, so by default the criterion
    ''' is built with TruncDate on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' Call the overloaded method using default behavior
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Decides between a Between criterion and an equals criterion according to which arguments
    ''' parse as dates. If both parse, the result is Between. If the start parses but the end is
    ''' Nothing, blank or "abc", the result is _Equals on the start. If the start is blank or does
    ''' not parse, nothing is added, even when the end parses.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing. EndValue goes straight to IsDate, which returns
        ' False for Nothing rather than throwing, so a missing end simply selects the fallback
        ' branch.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' No order is enforced between the two dates: a start later than the end is placed
            ' into value and Endvalue as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' range query between these 2 inclusive of boundary dates
                Dim qc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                ' The caller's flag is copied onto the criterion unchanged; True is what the
                ' two-argument overload supplies.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' equals query on date field, should match all the time with stripped date
                Dim qc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                ' The "DateTime" type tag, which AddCriteria-based setters pass as an argument, is
                ' assigned as a field here.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches the fallback branch of SetWhere_Creat_DT_Range, except that TruncDate is always True
    ''' and there is no end value to consider.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' equals query on date field, should match all the time with stripped date
            Dim qc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            ' Forced to True regardless of any caller choice; this is what separates this setter
            ' from SetWhere_Creat_DT_Equals.
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than a string, so there is no blank or parse check. An unassigned Date
    ''' argument is Date.MinValue and is still added as a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Also unguarded: every call adds a LessThan criterion with the given Date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test on Creat_DT, tagged "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Creat_BY
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        ' Plain text equality. Whitespace-only input is skipped, and otherwise the value is sent
        ' untrimmed with no trailing flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Pattern setter with the trailing True argument shared by StartsWith, EndsWith and
    ''' EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True; the operator is the same as in SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven dispatch: "C", "E", "SW", "EW", "ENC". Empty or Nothing codes resolve to plain
    ''' Equals, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored, and a Nothing list throws at Count. The InQuery criterion is built
    ''' from the list with no per-item checks.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Mod_DT
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' Culture-dependent parse, gated by IsDate; unparseable text adds no criterion, and the
        ' full parsed value goes into an _Equals test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The default overload passes True for TruncDateField, mirroring SetWhere_Creat_DT_Range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        ' Call the overloaded method using default behavior
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The branches follow the same rules as the Creat_DT range setter: both dates parse gives
    ''' Between, only the start parses gives _Equals, and a bad or blank start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' An EndValue of Nothing makes IsDate return False, so control falls through to the
            ' single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' range query between these 2 inclusive of boundary dates
                Dim qc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                ' The flag comes from the caller, or is True through the two-argument overload.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' equals query on date field, should match all the time with stripped date
                Dim qc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates: TruncDate is set to True whatever the input, unlike the Range overload,
    ''' which takes a flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' equals query on date field, should match all the time with stripped date
            Dim qc As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation, because the argument is already a Date; Date.MinValue is accepted like any
    ''' other value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Every call adds a LessThan criterion on Mod_DT; combining it with GreaterThan gives two
    ''' separate criteria, not a Between.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Mod_BY
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        ' Blank input is skipped, and otherwise the raw string is compared with plain _Equals and
        ' no trailing flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses the trailing True, as do the other pattern setters and EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as Equals, plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch on the option code. A Nothing or empty code gives plain Equals, a lowercase or
    ''' padded code adds nothing, and a blank value skips the whole method.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; items are carried as given into StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Activ_YN
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        ' Activ_YN is handled as free text: any non-blank string, not only single letters, is
        ' accepted and passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True argument, as for every pattern setter in this helper.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The _Equals operator with the trailing True; this is the method the "ENC" code maps to in
    ''' SetWhere_Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Selects the operator by code. "E", empty and Nothing give plain Equals; unrecognised codes
    ''' are ignored and add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list fails at Count; strings are not trimmed or
    ''' upper-cased.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Ref_Name_TX
    Public Sub SetWhere_Ref_Name_TX_Equals(value As String)
        ' Text equality with the usual blank guard; the untrimmed value is passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True argument; otherwise identical to the Equals setter above.
    ''' </summary>
    Public Sub SetWhere_Ref_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same five-code dispatch as the other text columns. Any value of QueryOption outside
    ''' those codes silently yields no criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped; the list is used as given for the InQuery criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Ref_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Ref_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Value_YN
    Public Sub SetWhere_Value_YN_Equals(value As String)
        ' Value_YN is treated as text: the blank check is the only validation, so any string is
        ' accepted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Value_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Value_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Value_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Plain _Equals plus the trailing True, the target of the "ENC" code below.
    ''' </summary>
    Public Sub SetWhere_Value_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatch by code; a Nothing QueryOption compares equal to String.Empty in VB and so takes
    ''' the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Value_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Value_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Value_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Value_YN.
    ''' </summary>
    Public Sub SetWhere_Value_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Value_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Percentage_Value_YN
    Public Sub SetWhere_Percentage_Value_YN_Equals(value As String)
        ' The same text rules as Value_YN: a non-blank string is passed untrimmed with plain
        ' _Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Percentage_Value_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Percentage_Value_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Percentage_Value_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Five recognised codes; anything else, including lowercase variants, leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; no per-item validation is done.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Percentage_Value_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Percentage_Value_YN.
    ''' </summary>
    Public Sub SetWhere_Percentage_Value_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Percentage_Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Percentage_Value_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Percentage_Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Unit_Of_Measure_TX
    Public Sub SetWhere_Unit_Of_Measure_TX_Equals(value As String)
        ' Text equality; whitespace-only input is skipped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Of_Measure_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Of_Measure_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Of_Measure_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch shared with every text column here; a blank value returns before the code is
    ''' read.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored; the list becomes StaticInValues without trimming.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Unit_Of_Measure_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Unit_Of_Measure_TX.
    ''' </summary>
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Of_Measure_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Daily_NR
    Public Sub SetWhere_Daily_NR_Equals(value As String)
        ' Numeric guard: Nothing, blank or non-numeric text adds nothing, while text such as " 2.5
        ' " passes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Zero skips the filter, so "0" and "0.00" add no criterion, just as with the ID
            ' columns.
            If CDbl(value) <> 0 Then
                ' CDec gives the Decimal value; "2.5" becomes 2.5D.
                Me.m_DataQuery.AddCriteria("Daily_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' No zero check here; "0" yields a greater-than-zero criterion.
    ''' </summary>
    Public Sub SetWhere_Daily_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string itself, not a Decimal, is passed along with the "Decimal" tag.
            Me.m_DataQuery.AddCriteria("Daily_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Empty lists are ignored, and the items are not checked as numbers before they go into
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Daily_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Daily_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Daily_NR, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Daily_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Daily_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Daily_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Daily_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Sort_Order_TX
    Public Sub SetWhere_Sort_Order_TX_Equals(value As String)
        ' This column goes through the numeric path: text must pass IsNumeric, so a value like
        ' "A1" is rejected before any criterion is built.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' As with the other numeric columns, zero means "no filter", so "0" adds nothing.
            If CDbl(value) <> 0 Then
                ' Converted with CDec and tagged "Decimal", for example "10" becomes 10D.
                Me.m_DataQuery.AddCriteria("Sort_Order_TX", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero; the raw numeric string is passed with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Sort_Order_TX", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Items are not checked with IsNumeric, so non-numeric strings can still reach this numeric
    ''' column through the list.
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Sort_Order_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Sort_Order_TX, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Sort_Order_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Sort_Order_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sort_Order_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sort_Order_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Ref_Nutrition_Facts_Activ_YN
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_Equals(value As String)
        ' Text equality with the blank guard; the value is passed untrimmed and without the
        ' trailing flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True, like the other pattern setters.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' _Equals with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same code table as the other text columns; the String.Empty test in the "ENC" branch is
    ''' shadowed by the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Nutrition_Facts_Activ_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Ref_Nutrition_Facts_Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Invatron_CD
    Public Sub SetWhere_Invatron_CD_Equals(value As String)
        ' A text column: any non-blank string is accepted and passed as typed, spaces included.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Invatron_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Invatron_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Invatron_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True, differing from SetWhere_Invatron_CD_Equals only by that
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Invatron_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch: "C", "E"/empty/Nothing, "SW", "EW", "ENC"; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Invatron_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped; strings go into StaticInValues without checks.
    ''' </summary>
    Public Sub SetWhere_Invatron_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Invatron_CD"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Invatron_CD.
    ''' </summary>
    Public Sub SetWhere_Invatron_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Invatron_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invatron_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Invatron_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ' Column Eplum_CD
    Public Sub SetWhere_Eplum_CD_Equals(value As String)
        ' Text equality with the blank guard; " X1 " is sent with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Eplum_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Eplum_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals plus the trailing True; this is what the "ENC" code selects below.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same dispatch as every text column; a blank value or an unrecognised code leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; a Nothing list throws at the Count check.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Eplum_CD"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Eplum_CD, tagged "String".
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Eplum_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test; calling this together with the IsNull setter adds both
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Eplum_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Eplum_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
