' Builds filter criteria over a warehouse record's columns by turning loose string inputs into
' calls on the inherited m_DataQuery from GalriVik. Each public method covers one column and one
' operator: it screens its input, then adds one criterion or quietly does nothing, so a caller can
' pass every search field through and only the filled ones take effect. Numeric ID columns go out
' with the "Decimal" type name, date columns with "DateTime" and the rest with "String". The
' IsNull methods take no input. Nothing here removes a criterion, so every accepted call before
' the query runs stays in it.
Imports GalriVik

Public Class LocalWarehouseQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds Warehouse_ID = n only for a non-blank, numeric, nonzero string; for example "42"
    ''' becomes 42D, while "", "abc" and "0" add nothing, so zero behaves as "no filter".
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' The Nothing test must come first: OrElse short-circuits, so Trim is never called on a
        ' null reference. Whitespace-only text such as "   " also counts as blank.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' CDbl serves only this zero test; "0", "0.00" and "-0" all compare equal to 0 and are
            ' skipped.
            If CDbl(value) = 0 Then
                'Skip adding criteria
            Else
                ' CDec makes the value a Decimal to match the "Decimal" type name; a string
                ' IsNumeric accepts but Decimal cannot hold, such as "1E30", passes every check
                ' above and makes CDec throw instead of being skipped.
                m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Has no zero check, so "0" adds Warehouse_ID &gt; 0. The untrimmed string, not a converted
    ''' number, goes to AddCriteria with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' The value stays text here; any numeric conversion for the comparison happens outside
            ' this class.
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Takes no input and always adds the criterion. String.Empty only fills the value argument;
    ''' the IsNull operator is what selects the test.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on Warehouse_Name_TX, passed without the trailing True that the other text
    ''' operators send; blank or whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            ' Only the blank test uses Trim; the original value is sent, so " Main " keeps its
            ' spaces in the criterion.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Warehouse_Name_TX. The text goes through unchanged, with no wildcard
    ''' characters added here, plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Warehouse_Name_TX with the same blank rule and trailing True as the Contains
    ''' form.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Warehouse_Name_TX; "East" would be sent exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Warehouse_Name_TX_Equals; the trailing True
    ''' argument is the only thing that separates the two calls.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Chooses the operator from a short code: "C" Contains, "E" or empty _Equals, "SW" StartsWith,
    ''' "EW" EndsWith, "ENC" _Equals with the trailing True. Any other code, such as "X", falls
    ''' through every branch and adds nothing, just as blank input does.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            ' VB string comparison treats a Nothing QueryOption as equal to String.Empty, so a
            ' missing code fails this test and is taken by the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code is caught at this branch first, so it gets plain equality; of the
                ' two codes listed on the later _Equals branch, only "ENC" ever reaches it.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only by "ENC", which adds the trailing True to an otherwise identical
                ' equality test.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' No validation is possible or needed; every call adds one null test on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub

    ''' <summary>
    ''' Same screening as Warehouse_ID: "17" adds Warehouse_Address_ID = 17D, while "0", "n/a" or ""
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' Zero is treated as "not chosen" and dropped instead of being searched for.
            If CDbl(value) = 0 Then
                'Skip adding criteria
            Else
                ' Converted with CDec after the checks above, so only numeric, nonzero text gets
                ' here.
                m_DataQuery.AddCriteria("Warehouse_Address_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' No zero check and no conversion: "0" adds Warehouse_Address_ID &gt; "0", passed as text with
    ''' the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Address_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the null test on Warehouse_Address_ID unconditionally on each call.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' For Warehouse_Phone_ID, "5" adds = 5D; blank, non-numeric or zero input leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' "0.0" is numeric but equals zero here, so it is skipped like "0".
            If CDbl(value) = 0 Then
                'Skip adding criteria
            Else
                ' Passes a Decimal, unlike the GreaterThan form for this column, which passes the
                ' raw string.
                m_DataQuery.AddCriteria("Warehouse_Phone_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Any numeric text, zero included, adds Warehouse_Phone_ID &gt; value; "abc" or whitespace
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' The untrimmed string goes through as the comparison value.
            m_DataQuery.AddCriteria("Warehouse_Phone_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Warehouse_Phone_ID null test.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Phone_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' For Warehouse_Fax_ID, "8" becomes 8D for an equality test; "", "x" and "0" are all ignored.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' The zero test runs only after IsNumeric has passed, so CDbl here never sees
            ' non-numeric text.
            If CDbl(value) = 0 Then
                'Skip adding criteria
            Else
                ' A nonzero numeric value such as "3.5" is accepted too and sent as 3.5D.
                m_DataQuery.AddCriteria("Warehouse_Fax_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' No zero check: "0" adds Warehouse_Fax_ID &gt; "0".
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' The string itself is the comparison value; no CDec conversion is applied.
            m_DataQuery.AddCriteria("Warehouse_Fax_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the Warehouse_Fax_ID null test every time it is called.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Fax_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact text match on Directions_TX with no trailing True; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            ' The value is sent untrimmed, so leading or trailing spaces stay part of the
            ' comparison.
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Directions_TX; the text is passed as given with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Directions_TX; "Turn" would be sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Directions_TX with the same blank rule as the other text operators.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Equality on Directions_TX that differs from the Equals form only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven version for Directions_TX: "C", "E" or empty, "SW", "EW" and "ENC" pick the
    ''' operator, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Directions_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            ' Codes are matched whole, so "c" or "Contains" do not select this branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Both "E" and an empty or Nothing code land here.
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, since an empty code has already matched the "E"
                ' test.
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the Directions_TX null test with no input to screen.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_IsNull()
        m_DataQuery.AddCriteria("Directions_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on Notes_TX; Nothing, "" and whitespace are all ignored.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            ' Passed without the trailing True, unlike the EqualsNoCase form.
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Notes_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Notes_TX; value sent as typed.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Notes_TX; value sent as typed.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Same operator as the Equals form for Notes_TX, plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Notes_TX filter; an unknown code such as "SX" adds nothing, and a blank value
    ''' adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            ' The value is checked before the code, so a valid code with blank text still adds no
            ' criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Default branch for "E", empty and Nothing codes.
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" arrives here.
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Notes_TX null test.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub

    ''' <summary>
    ''' Non-blank text that IsDate accepts becomes a DateTime equality test; anything IsDate rejects
    ''' adds nothing. Unlike SetWhere_Creat_DT_DateTrunc, no TruncDate flag is set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsDate(value)) Then
            'Skip adding criteria
        Else
            ' CDate parses using the current culture, so the same text can give different dates on
            ' differently configured machines.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField = True, so truncation is the
    ''' default for ranges.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
        Return
    End Sub

    ''' <summary>
    ''' A blank start adds nothing. A valid start and end add one Between; a valid start with a
    ''' missing or unparseable end adds an _Equals on the start alone. An unparseable start adds
    ''' nothing, even when the end is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'Skip adding criteria
        Else
            ' IsDate returns False for Nothing, so an omitted EndValue falls to the single-date
            ' branch without error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Built through NewQueryCriteria instead of AddCriteria because Endvalue and
                ' TruncDate must be set, and no AddCriteria call in this class passes them.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    ' The bounds are not compared, so an end before the start goes to m_DataQuery
                    ' exactly as given.
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Fallback when only the start parses: a single-date criterion using the caller's
                ' truncation choice.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' Sets the type name that AddCriteria would otherwise have received as an
                    ' argument.
                    .DataType = "DateTime"
                End With
            Else
                'SKip invalid startvalue criteria
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True, whatever the caller wants; blank or
    ''' unparseable input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsDate(value)) Then
            'Skip adding criteria
        Else
            ' Uses NewQueryCriteria because TruncDate has no AddCriteria argument in the calls
            ' shown.
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
        Return
    End Sub

    ''' <summary>
    ''' Takes a Date, not text, so there is no blank or IsDate screening; every call adds Creat_DT
    ''' &gt; value, even for the default Date value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
        Return
    End Sub

    ''' <summary>
    ''' Adds the Creat_DT null test with the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on Creat_BY; the value is sent untrimmed and blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Equality on Creat_BY that differs from the Equals form only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Creat_BY filter using the same code table as the other text columns; unknown
    ''' codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken by "E" and by an empty or Nothing code.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only with "ENC".
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Creat_BY null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Same rules as SetWhere_Creat_DT_Equals, applied to Mod_DT: IsDate must accept the text, and
    ''' no truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsDate(value)) Then
            'Skip adding criteria
        Else
            ' Culture-dependent CDate parse of text already accepted by IsDate.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True by forwarding to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
        Return
    End Sub

    ''' <summary>
    ''' Mod_DT range: both dates give Between, only a valid start gives _Equals on the start, and a
    ''' blank or unparseable start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'Skip adding criteria
        Else
            ' A Nothing or unparseable EndValue does not cancel the filter; it turns it into a
            ' single-date match.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Filled through NewQueryCriteria so Endvalue and TruncDate can be set.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    ' No order check between the bounds; they go through as supplied.
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Single-date fallback, keeping the caller's TruncDateField.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            Else
                'SKip invalid startvalue criteria
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Mod_DT equality with TruncDate always True; blank or non-date text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsDate(value)) Then
            'Skip adding criteria
        Else
            ' Filled field by field because the truncation flag cannot go through AddCriteria
            ' here.
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
        Return
    End Sub

    ''' <summary>
    ''' No screening: the Date argument is always added as Mod_DT &gt; value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
        Return
    End Sub

    ''' <summary>
    ''' Adds the Mod_DT null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on Mod_BY; blank input is ignored and the value is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Mod_BY equality distinguished from the Equals form only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Mod_BY filter; a blank value or an unrecognised code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", empty and Nothing codes all select plain equality.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" selects this branch.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Mod_BY null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Activ_YN is matched as text like the other string columns: "Y" adds Activ_YN = "Y", and
    ''' blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN with the trailing True, on the same terms as the longer text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Activ_YN equality plus the trailing True; "y" would be sent as typed, with no upper-casing
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Activ_YN filter using the shared code table; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Default branch for "E", empty and Nothing codes.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only with "ENC".
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the Activ_YN null test with no input to check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on Address_TX; Nothing, "" and whitespace add nothing.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Address_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Address_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Address_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Address_TX equality that differs from the Equals form only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Address_TX filter; the value must be non-blank before the code is even looked
    ''' at.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken by "E" and by an empty or Nothing code.
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" gets this far.
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Address_TX null test.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on City_TX, untrimmed; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on City_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on City_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on City_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' City_TX equality with the trailing True as its only difference from the Equals form.
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven City_TX filter; "C", "E" or empty, "SW", "EW" and "ENC" are recognised, anything
    ''' else adds nothing.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E" and empty or Nothing codes land here.
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only by "ENC".
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the City_TX null test every time.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on State_TX; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on State_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on State_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on State_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' State_TX equality plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven State_TX filter; unknown codes and blank values are both ignored.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Plain equality for "E" and for empty or Nothing codes.
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the State_TX null test.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Zip_TX is matched as text, so "02134" keeps its leading zero; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Zip_TX with the trailing True; "021" would match inside the stored text
    ''' rather than as a number.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Zip_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Zip_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Zip_TX equality plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Zip_TX filter using the shared code table; unrecognised codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken by "E" and by empty or Nothing codes.
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" gets here.
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the Zip_TX null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on Country_TX; the value is not trimmed and blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Country_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Country_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Country_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Country_TX equality plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Country_TX filter; blank text or an unknown code leaves the query as it was.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Default equality for "E" and empty or Nothing codes.
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only with "ENC".
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Country_TX null test.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Phone_TX is compared as text, so separators and spaces in the input are part of the match.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Phone_TX with the trailing True; "12" matches text containing those
    ''' digits in that order.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Phone_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Phone_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Phone_TX equality plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Phone_TX filter; the value is checked for blankness before the code is examined.
    ''' </summary>
    Public Sub SetWhere_Phone_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", empty and Nothing codes all choose plain equality.
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the Phone_TX null test every time.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IsNull()
        m_DataQuery.AddCriteria("Phone_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Fax is handled as a "String" column, separate from the numeric Warehouse_Fax_ID filters
    ''' above; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fax_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Fax with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fax_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Fax with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fax_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Fax with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fax_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Fax equality plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fax_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Fax filter using the shared code table; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Fax(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken by "E" and by empty or Nothing codes.
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" arrives here.
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Fax null test.
    ''' </summary>
    Public Sub SetWhere_Fax_IsNull()
        m_DataQuery.AddCriteria("Fax", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Default_Warehouse_Location_ID equality: "9" becomes 9D, while blank, non-numeric and zero
    ''' values add nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' Zero means "not chosen" and is skipped, so this method cannot search for an ID of
            ' zero.
            If CDbl(value) = 0 Then
                'Skip adding criteria
            Else
                ' CDec conversion after IsNumeric; out-of-range numeric text throws here rather
                ' than being skipped.
                m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Any numeric text, zero included, adds a greater-than test, with the string passed
    ''' unconverted.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the Default_Warehouse_Location_ID null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Accounting_Dept_ID equality under the same rules: "4" adds = 4D, and "", "none" and "0" are
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' "0.000" equals zero here and is dropped like "0".
            If CDbl(value) = 0 Then
                'Skip adding criteria
            Else
                ' Only non-blank, numeric, nonzero input reaches this conversion.
                m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' No zero check: "0" adds Accounting_Dept_ID &gt; "0" as text with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Accounting_Dept_ID null test.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Account_Set_ID equality: "11" adds = 11D; blank, non-numeric or zero input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            ' The zero test uses CDbl, which runs only after IsNumeric has accepted the text.
            If CDbl(value) = 0 Then
                'Skip adding criteria
            Else
                ' Sent as a Decimal to match the "Decimal" type name.
                m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Numeric text, including "0", adds Account_Set_ID &gt; value, passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'skip adding criteria
        ElseIf Not (IsNumeric(value)) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Adds the Account_Set_ID null test every time.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub
    ''' <summary>
    ''' Exact match on Warehouse_Mailing_Name_TX; blank input is ignored and the value keeps any
    ''' surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Substring match on Warehouse_Mailing_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Prefix match on Warehouse_Mailing_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Suffix match on Warehouse_Mailing_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' Warehouse_Mailing_Name_TX equality, set apart from the Equals form only by the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
        Return
    End Sub


    ''' <summary>
    ''' Code-driven Warehouse_Mailing_Name_TX filter: "C", "E" or empty, "SW", "EW" and "ENC" choose
    ''' the operator, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Skip adding criteria
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E" together with empty or Nothing codes selects plain equality.
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, since an empty code was already caught by the
                ' "E" test.
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Always adds the Warehouse_Mailing_Name_TX null test; there is no input to screen.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
        Return
    End Sub

End Class
