' Turns loosely typed caller input, mostly strings, into filter criteria on a shared query object,
' m_DataQuery, which this class does not declare. Each method targets one column and one
' comparison. Most methods check their input first (not blank, numeric, or parseable as a date)
' and add nothing when the check fails, so callers can pass raw form fields without checking them
' first. Criteria reach the query through AddCriteria (column, value, type name, operator), or by
' configuring an object from NewQueryCriteria for between, date-truncated and in-list filters. The
' class imposes no call order and never removes an earlier criterion itself.
Imports GalriVik

''' <summary>
''' Stateless apart from the inherited query: every method either hands one criterion to
''' AddCriteria, configures a criteria object in place, or forwards to an overload, so the same
''' helper can be called repeatedly to combine filters.
''' </summary>
Public Class DeptQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Only defers to BaseQueryHelper; m_DataQuery, which the methods below write to, is not
    ''' declared in this class.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' SetWhere_Dept_ID_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)

        ' AndAlso short-circuits left to right, so Trim never runs on Nothing and the comparison
        ' with 0 runs only after IsNumeric has passed. That comparison converts the string to a
        ' number, so "0", "0.00" and " 0 " are all treated as no filter. Example: "15" passes and
        ' adds Dept_ID equal to 15D, "abc" fails IsNumeric, and "0" is skipped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            ' CDec turns the checked text into a Decimal, so the value matches the "Decimal" type
            ' name instead of being the caller's text.
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, this guard lets zero through, so "0" still produces a
    ''' greater-than criterion instead of being ignored.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            ' The checked string itself is passed, not a CDec result, with the "Decimal" type name
            ' beside it.
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Dept_ID_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' A Nothing list throws NullReferenceException at Count instead of being skipped, and an
        ' empty list adds no criterion. Entries are not checked for being numeric or non-blank.
        If values.Count > 0 Then

            ' The object from DataQuery.NewQueryCriteria is configured in place: only the column,
            ' the InQuery operator and the static list are set, with no value, Endvalue or
            ' DataType.
            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "Dept_ID"
            d.op = DataqueryOps.InQuery
            ' The caller's list is assigned as given, so its entries keep their string form even
            ' though the other Dept_ID criteria in this class pass "Decimal".
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_Dept_ID_IsNull
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()

        ' IsNull takes no operand, so String.Empty fills the value slot, while "Decimal" keeps the
        ' type argument the same as in the other Dept_ID criteria.
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Dept_ID_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()

        ' Takes no input and so has no guard: every call passes another not-null test on Dept_ID
        ' to AddCriteria.
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_Name_TX_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        ' Only the guard trims. AddCriteria receives the original value with any leading or
        ' trailing spaces, so " Abc " is passed with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Plain Equals passes no fifth argument, while EqualsNoCase below passes True; that
            ' trailing flag is the only difference between the two calls.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' SetWhere_Name_TX_Contains
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Contains, StartsWith and EndsWith all pass the same trailing True as EqualsNoCase,
            ' so for each of them only the operator changes.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Name_TX_StartsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Same guard and same flag as Contains; the StartsWith operator alone makes this a
            ' prefix test.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Name_TX_EndsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Same guard and flag again, with EndsWith as the operator.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Name_TX_EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Makes the same call as SetWhere_Name_TX_Equals plus the True flag. The "ENC" option
            ' of SetWhere_Name_TX produces this same call.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' A blank or Nothing value adds nothing whatever the QueryOption is, so the option is only
        ' looked at when there is text to match.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Option codes: "C" gives Contains, "E" or empty gives Equals without the flag, "SW"
            ' gives StartsWith, "EW" gives EndsWith, and "ENC" gives Equals with the flag. Any
            ' other code, including a different letter case if the string comparison is
            ' case-sensitive, falls through every branch and adds nothing, with no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Name_TX_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Same in-list pattern as Dept_ID: a Nothing list throws at Count, an empty one is
        ' ignored, and blank entries are kept.
        If values.Count > 0 Then

            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "Name_TX"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_Name_TX_IsNull
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        ' The "String" type name matches the other Name_TX criteria, and String.Empty only fills
        ' the unused value slot.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Name_TX_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_Creat_DT_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        ' Text that IsDate rejects is ignored. IsDate and CDate parse with the current culture, so
        ' the same text can be read differently on another machine. CDate keeps any time part and
        ' TruncDate is not set here, so this criterion carries the full date and time; only the
        ' DateTrunc and Range methods set TruncDate.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Creat_DT_Range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always sets TruncDate to True, so a caller who needs False must
        ' use the three-argument overload.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_DT_Range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField"></param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue is checked for Nothing and blanks. EndValue may be Nothing or blank
        ' because IsDate returns False for both, and the code then falls to the single-date
        ' branch. A blank start adds nothing even when EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' When both bounds parse, one Between criterion carries the start in value and the end
            ' in Endvalue. The bounds are used in the order given, with no check that the start
            ' comes first.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                With m_DataQuery.NewQueryCriteria

                    .colname = "Creat_DT"

                    .value = CDate(StartValue)

                    .Endvalue = CDate(EndValue)

                    .op = DataqueryOps.Between

                    ' This branch sets no DataType, unlike the single-date branch below, so the
                    ' Between object keeps whatever DataType NewQueryCriteria gave it.
                    .TruncDate = TruncDateField

                End With
            ElseIf (IsDate(StartValue)) Then
                ' Reached when StartValue parses but EndValue is missing or does not parse: the
                ' range shrinks to an Equals on the start alone, with the same TruncDate choice.
                ' Example: a valid start with EndValue "" and a valid start with EndValue "n/a"
                ' both produce Creat_DT equal to the start.
                With m_DataQuery.NewQueryCriteria

                    .colname = "Creat_DT"

                    .value = CDate(StartValue)

                    .op = DataqueryOps._Equals

                    .TruncDate = TruncDateField
                    .DataType = "DateTime"

                End With
            End If

        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_DT_DateTrunc
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Builds the same object as the single-date fallback in SetWhere_Creat_DT_Range, with
        ' TruncDate forced to True. It equals calling that Range overload with a blank EndValue
        ' and True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            With m_DataQuery.NewQueryCriteria

                .colname = "Creat_DT"

                .value = CDate(value)

                .op = DataqueryOps._Equals

                .TruncDate = True
                .DataType = "DateTime"

            End With

        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_DT_GreaterThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        ' Takes a Date, not a string, so there is no parsing and no blank check, and the call is
        ' always made; an unset Date argument is passed as its default value.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_DT_LessThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        ' Calling this together with GreaterThan passes two separate criteria, not one Between,
        ' and neither of them sets TruncDate.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_DT_IsNull
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        ' No operand is needed; String.Empty fills the value slot, and "DateTime" keeps the type
        ' name the same as in the other Creat_DT criteria.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_DT_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_Creat_BY_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Same trim-only-in-guard rule as Name_TX: whitespace-only input is ignored, but a
        ' non-blank value is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' SetWhere_Creat_BY_Contains
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_BY_StartsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_BY_EndsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_BY_EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Creat_BY
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        ' Same option table as SetWhere_Name_TX: "C", "E" or empty or Nothing, "SW", "EW" and
        ' "ENC", and any other code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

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
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Creat_BY_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' A Nothing list throws at Count and an empty list adds nothing. The list is assigned
        ' unchanged, so duplicate or blank names stay in it.
        If values.Count > 0 Then

            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "Creat_BY"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_Creat_BY_IsNull
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Creat_BY_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_Mod_DT_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' Parsing depends on the current culture, and the time part of the parsed value is kept
        ' because TruncDate is not set.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Mod_DT_Range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards with TruncDate True, like the Creat_DT overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_DT_Range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField"></param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank start suppresses the whole filter even when the end is a valid date, because
        ' EndValue is only read inside this block.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' Between is chosen only when both strings parse, with start and end taken in the
            ' caller's order.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                With m_DataQuery.NewQueryCriteria

                    .colname = "Mod_DT"

                    .value = CDate(StartValue)

                    .Endvalue = CDate(EndValue)

                    .op = DataqueryOps.Between

                    .TruncDate = TruncDateField

                End With
            ElseIf (IsDate(StartValue)) Then
                ' The fallback when the end is missing or unparseable: an Equals on the start that
                ' keeps the caller's TruncDate and sets DataType to "DateTime".
                With m_DataQuery.NewQueryCriteria

                    .colname = "Mod_DT"

                    .value = CDate(StartValue)

                    .op = DataqueryOps._Equals

                    .TruncDate = TruncDateField
                    .DataType = "DateTime"

                End With
            End If

        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_DT_DateTrunc
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Equivalent to SetWhere_Mod_DT_Range with a blank EndValue and TruncDate True, building
        ' the same single-date object.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            With m_DataQuery.NewQueryCriteria

                .colname = "Mod_DT"

                .value = CDate(value)

                .op = DataqueryOps._Equals

                .TruncDate = True
                .DataType = "DateTime"

            End With

        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_DT_GreaterThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' Date-typed input needs no guard, so the criterion is always passed.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_DT_LessThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        ' Adds a criterion separate from any GreaterThan call; combining the two does not produce
        ' a Between object.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_DT_IsNull
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_DT_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_Mod_BY_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        ' Whitespace-only text adds nothing, and other text is passed with its original spacing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' SetWhere_Mod_BY_Contains
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_BY_StartsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_BY_EndsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_BY_EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Mod_BY
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        ' A blank value is ignored before QueryOption is read. An unknown option code adds
        ' nothing, while Nothing or empty behaves like "E".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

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
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Mod_BY_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Throws on a Nothing list, skips an empty one, and sets no DataType on the in-list
        ' object.
        If values.Count > 0 Then

            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "Mod_BY"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_Mod_BY_IsNull
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Mod_BY_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_Activ_YN_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' Same string guard as the other text columns: nothing is added for Nothing, empty or
        ' whitespace-only input.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' SetWhere_Activ_YN_Contains
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Activ_YN_StartsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Activ_YN_EndsWith
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Activ_YN_EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Activ_YN
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        ' The option table is the same as for the other text columns, so "C" on this column gives
        ' a Contains test with the True flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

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
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Activ_YN_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' The in-list object gets only the column, the operator and the caller's list; entries are
        ' not checked.
        If values.Count > 0 Then

            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "Activ_YN"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_Activ_YN_IsNull
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Activ_YN_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Sq_Ft_NR_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Sq_Ft_NR_Equals(ByVal value As String)

        ' As with Dept_ID, zero is treated as no filter for equality: "0" and "0.0" add nothing,
        ' while "120" adds Sq_Ft_NR equal to 120D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            m_DataQuery.AddCriteria("Sq_Ft_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Has no summary comment and, unlike the Equals variant, lets zero through its guard.
    ''' </summary>
    Public Sub SetWhere_Sq_Ft_NR_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            ' The raw numeric string is passed, not a CDec result, so "120.50" is passed with that
            ' exact text.
            m_DataQuery.AddCriteria("Sq_Ft_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Sq_Ft_NR_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Sq_Ft_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' A Nothing list throws at Count and an empty list adds nothing.
        If values.Count > 0 Then

            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "Sq_Ft_NR"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_Sq_Ft_NR_IsNull
    ''' </summary>
    Public Sub SetWhere_Sq_Ft_NR_IsNull()

        ' Uses the "Decimal" type name with an empty value, like the other numeric IsNull methods.
        m_DataQuery.AddCriteria("Sq_Ft_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Sq_Ft_NR_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Sq_Ft_NR_IsNotNull()

        m_DataQuery.AddCriteria("Sq_Ft_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_Account_Set_ID_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)

        ' Zero or non-numeric text adds nothing; any other numeric string becomes a Decimal
        ' equality test, so "7" gives Account_Set_ID equal to 7D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Has no summary comment; "0" passes this guard, unlike the Equals variant.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_Account_Set_ID_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Same in-list handling: a Nothing list throws, an empty list adds nothing, and entries
        ' stay strings.
        If values.Count > 0 Then

            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "Account_Set_ID"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_Account_Set_ID_IsNull
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()

        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_Account_Set_ID_IsNotNull
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNotNull()

        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_StoreLiveCloud_Dept_ID_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_Equals(ByVal value As String)

        ' The zero check turns "0" into no filter, so this method cannot select rows whose
        ' StoreLiveCloud_Dept_ID is exactly zero; IsNull and GreaterThan are the only other
        ' Decimal tests here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then

            m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Has no summary comment; a non-blank numeric string, zero included, is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then

            m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_Dept_ID_IN_List
    ''' </summary>
    ''' <param name="values"></param>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' A Nothing list throws at Count and an empty list adds nothing.
        If values.Count > 0 Then

            Dim d As DataQueryCriteria = DataQuery.NewQueryCriteria
            d.colname = "StoreLiveCloud_Dept_ID"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_Dept_ID_IsNull
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_IsNull()

        m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_Dept_ID_IsNotNull
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Dept_ID_IsNotNull()

        m_DataQuery.AddCriteria("StoreLiveCloud_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)

        ' Exact date-and-time equality with culture-dependent parsing; unparseable text adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form fixes TruncDate at True.
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField"></param>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only the start is checked for Nothing or blanks, so a blank start adds nothing whatever
        ' the end holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                With m_DataQuery.NewQueryCriteria

                    .colname = "StoreLiveCloud_LastLocalUpdate_DT"

                    .value = CDate(StartValue)

                    .Endvalue = CDate(EndValue)

                    .op = DataqueryOps.Between

                    .TruncDate = TruncDateField

                End With
            ElseIf (IsDate(StartValue)) Then
                ' A parseable start with an end that is missing or does not parse falls back to an
                ' Equals on the start, with the caller's TruncDate and a "DateTime" DataType.
                With m_DataQuery.NewQueryCriteria

                    .colname = "StoreLiveCloud_LastLocalUpdate_DT"

                    .value = CDate(StartValue)

                    .op = DataqueryOps._Equals

                    .TruncDate = TruncDateField
                    .DataType = "DateTime"

                End With
            End If

        End If
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(ByVal value As String)
        ' Builds the single-date Equals object with TruncDate forced to True, the same as the
        ' Range fallback when called with True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            With m_DataQuery.NewQueryCriteria

                .colname = "StoreLiveCloud_LastLocalUpdate_DT"

                .value = CDate(value)

                .op = DataqueryOps._Equals

                .TruncDate = True
                .DataType = "DateTime"

            End With

        End If
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)

        ' The Date parameter skips all parsing, so the call is always made with the value as
        ' given.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)

        ' Produces its own criterion; combining it with GreaterThan gives two separate bounds,
        ' neither with TruncDate set.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()

        ' Like the other IsNull methods, it takes no input and passes String.Empty with the
        ' column's "DateTime" type name.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()

        ' Takes no input and has no guard, so every call passes the not-null test to AddCriteria.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

End Class
