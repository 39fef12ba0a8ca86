' Builds filter conditions for a store catalog query by turning caller-supplied values into
' criteria on a query object that this class uses but does not declare. Each public Sub covers one
' column and one comparison. Most text inputs pass the same gate first: Nothing or whitespace-only
' input returns without touching the query, and numeric or date input is further checked with
' IsNumeric or IsDate. Only then is AddCriteria called with the column name, an optional type tag
' such as Decimal or DateTime, a DataqueryOps operator and, for pattern and case-free matches, a
' trailing True flag. Other methods instead fill an object from NewQueryCriteria inside a With
' block. The class keeps no fields of its own, so a filter is built by calling several setters in
' turn on the same instance.
Imports GalriVik

''' <summary>
''' Every method works through m_DataQuery or DataQuery, neither of which is declared in this class,
''' and every method returns nothing, so rejected input shows up only as a criterion that was never
''' added.
''' </summary>
Public Class StoreCatalogQueryHelper
    Inherits BaseQueryHelper

#Region "Custom Where Code"
    ' This section of the file is for custom Where code...
    Public Sub SetWhere_Parent_Store_Catalog_ID_IsNull_Or_Zero()

        ' Opens a parenthesised pair: StartParen here matches EndParen on grp2, and this first
        ' member tests Parent_Store_Catalog_ID for NULL with an Integer type tag.
        Dim grp As DataQueryCriteria = DataQuery.NewQueryCriteria
        grp.StartParen = True
        grp.colname = "Parent_Store_Catalog_ID"
        grp.op = DataqueryOps.IsNull
        grp.DataType = "Integer"
        ' The _Or condition sits on the first member of the pair, the one followed by grp2, so OR
        ' is the link between the NULL test and the zero test.
        grp.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        ' Closes the group with an equality test against zero. Neither grp nor grp2 is passed to
        ' AddCriteria, so they reach the query only through whatever NewQueryCriteria itself does
        ' with the objects it returns.
        Dim grp2 As DataQueryCriteria = DataQuery.NewQueryCriteria
        grp2.EndParen = True
        grp2.colname = "Parent_Store_Catalog_ID"
        grp2.op = DataqueryOps._Equals
        ' The literal 0 is an Integer, matching the Integer DataType on both members, whereas the
        ' other Parent_Store_Catalog_ID setters tag the column as Decimal.
        grp2.value = 0
        grp2.DataType = "Integer"

    End Sub

#End Region

#Region "SetWhere_Store_Catalog_ID Codes"
    ''' <summary>
    ''' Adds Store_Catalog_ID = value only for non-blank, numeric, non-zero text. For example "42"
    ''' adds an equality with 42D, while "0", "abc" or "   " add nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        ' Trim is used only for this blank test; the untrimmed text is what IsNumeric, CDbl and
        ' CDec see afterwards.
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsNumeric(value) = True Then
            ' Zero means "no filter" here, not a match on ID 0. For example "0.0" gives CDbl 0 and
            ' is skipped. CDbl is used for the test, and CDec gives the value stored in the
            ' criterion.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike the equality setter, zero is allowed here, and the text goes to AddCriteria as the
    ''' original string with a Decimal tag, not converted. For example "0" yields Store_Catalog_ID
    ''' &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsNumeric(value) = True Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If

    End Sub
    ''' <summary>
    ''' Restricts Store_Catalog_ID to a fixed set of values given as strings, with no numeric check
    ''' on the entries.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(values As List(Of String))
        ' Count is read without a Nothing check, so the list must exist. An empty list adds no
        ' criterion at all rather than one that matches nothing.
        If values.Count > 0 Then
            ' The criteria object is configured in place and never passed to AddCriteria. Only the
            ' column, the InQuery operator and the list are set; no DataType is given.
            With DataQuery.NewQueryCriteria
                .colname = "Store_Catalog_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so every call contributes a criterion. The empty string fills the value
    ''' slot, and Decimal matches the tag the other Store_Catalog_ID setters use.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()

        m_DataQuery.AddCriteria("Store_Catalog_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Counterpart of IsNull with the same empty value and Decimal tag; each call makes its own
    ''' AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()

        m_DataQuery.AddCriteria("Store_Catalog_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Name_TX Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Uses the three-argument AddCriteria overload with no type tag and no trailing flag. The
    ''' value is passed untrimmed, so " abc " keeps its spaces, and whitespace-only input never gets
    ''' this far.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' The "String" tag and trailing True are passed here and on StartsWith, EndsWith and
    ''' EqualsNoCase, but not on plain Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Same blank gate as Contains; only the Startswith operator differs.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Mirrors StartsWith with the EndsWith operator; the text is sent exactly as given.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only in the "String" tag and the trailing True flag
    ''' that the pattern setters also pass.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatches on an option code to the same AddCriteria calls the dedicated Name_TX setters
    ''' make: C is Contains, E or empty is Equals, SW is StartsWith, EW is EndsWith, and ENC is the
    ''' flagged equality. Any other code, such as "X", adds nothing, because each test is an exact
    ''' string comparison.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Name_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Count is read unchecked, so values must not be Nothing. An empty list is skipped, and the
    ''' entries go into StaticInValues as given, without trimming.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Uses the untyped three-argument overload, like the Name_TX equality, so no type tag goes
    ''' with the NULL test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Unconditional like IsNull; nothing stops a caller from adding both IsNull and IsNotNull on
    ''' Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Parent_Store_Catalog_ID Codes"
    ''' <summary>
    ''' Same gate as the Store_Catalog_ID equality: "7" adds Parent_Store_Catalog_ID = 7D, and "0"
    ''' or blank text adds nothing, so a zero parent cannot be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsNumeric(value) = True Then
            ' The zero test runs on CDbl, so "-0" and "0.00" count as zero and are dropped, while
            ' "-3" passes and is stored via CDec.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Zero and negatives are accepted. For example "-1" passes IsNumeric and is sent as the
    ''' original text, giving Parent_Store_Catalog_ID &gt; -1.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_GreaterThan(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsNumeric(value) = True Then
            m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If

    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion on the parent ID from raw strings. The list must be non-Nothing,
    ''' and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Parent_Store_Catalog_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Decimal-tagged NULL test. Unlike the grouped NULL-or-zero method, this is a single criterion
    ''' with no parentheses.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IsNull()

        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Adds the opposite test with the same Decimal tag; it takes no input and always calls
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Parent_Store_Catalog_ID_IsNotNull()

        m_DataQuery.AddCriteria("Parent_Store_Catalog_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Creat_DT Codes"
    ''' <summary>
    ''' IsDate guards CDate, so text that is not a date is ignored instead of throwing. No TruncDate
    ''' is set here, unlike the DateTrunc and Range setters.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsDate(value) = True Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' The two-argument form forwards with TruncDateField = True, so callers who omit the flag get
    ''' the truncated comparison.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Call the overload setwhere function
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' Only StartValue gets the Nothing and blank checks. EndValue is tested by IsDate alone, which
    ''' is False for Nothing or unparseable text, and that switches the call to an equality on the
    ''' start date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub

        ' If StartValue is not a date, nothing is added even when EndValue is valid; there is no
        ' open-ended "up to" form here.
        If IsDate(StartValue) = True Then

            If IsDate(EndValue) = True Then
                ' In the Between branch CDate converts both ends and no DataType is set, while the
                ' fallback branch sets DateTime. Nothing here reorders a start that is later than
                ' the end.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' Fallback when EndValue is blank or not a date: an equality on StartValue,
                ' truncated or not according to TruncDateField.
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
    ''' Same result as the fallback branch of the Range overload with TruncDateField True, but
    ''' reached with a single value and the usual blank gate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsDate(value) = True Then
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
    ''' Takes a Date, so no parsing or blank check happens. A Nothing argument arrives as Date's
    ''' default value and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.Greaterthan)

    End Sub
    ''' <summary>
    ''' Strict less-than with a DateTime tag and no truncation flag; to include the boundary, the
    ''' caller must choose the value accordingly.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.Lessthan)

    End Sub
    ''' <summary>
    ''' DateTime-tagged NULL test on the creation date, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Counterpart to the creation-date NULL test; each call makes its own AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Creat_BY Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Plain equality on Creat_BY through the untyped overload, with the value sent untrimmed after
    ''' the blank check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on Creat_BY with the "String" tag and True flag; input such as "a" is sent
    ''' as is, with no minimum length.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Creat_BY; the only difference from the Contains setter is the operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Creat_BY, guarded by the same Nothing and blank checks.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Creat_BY, the same call the dispatcher makes for "ENC".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Same dispatch table as the other option-driven setters: C, E or empty, SW, EW, ENC. Unknown
    ''' codes silently add nothing, so a misspelt option returns an unfiltered result for this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Creat_BY", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The list must not be Nothing; an empty list is ignored. The object from
    ''' DataQuery.NewQueryCriteria is filled but not handed to AddCriteria here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on Creat_BY, taking no input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on Creat_BY, always added.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Mod_DT Codes"
    ''' <summary>
    ''' Parses with CDate only after IsDate succeeds; the criterion compares Mod_DT with DateTime
    ''' type and no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsDate(value) = True Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True by calling the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Call the overload setwhere function
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' Mirrors the Creat_DT range logic on Mod_DT: a valid start with a valid end gives Between,
    ''' and a valid start alone gives an equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) = True Then Exit Sub

        If IsDate(StartValue) = True Then

            ' A blank or Nothing EndValue fails IsDate, so the Else branch runs instead of raising
            ' an error.
            If IsDate(EndValue) = True Then
                ' Between on Mod_DT with both ends converted by CDate and the caller's truncation
                ' choice; no DataType tag is set in this branch.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' The single-date branch sets DataType to DateTime, which the Between branch above
                ' leaves unset.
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
    ''' Equality on Mod_DT with TruncDate forced True, for callers that pass one date string and
    ''' want no flag argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        If IsDate(value) = True Then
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
    ''' A Date parameter means no IsDate or blank check; any value, including the default, adds a
    ''' greater-than criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.Greaterthan)

    End Sub
    ''' <summary>
    ''' Strict less-than on Mod_DT, added unconditionally with a DateTime tag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.Lessthan)

    End Sub
    ''' <summary>
    ''' Unconditional NULL test on Mod_DT with a DateTime tag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Unconditional NOT NULL test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Mod_BY Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Unflagged equality on Mod_BY; whitespace-only input is dropped, but other input keeps its
    ''' surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on Mod_BY with the "String" tag and True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Mod_BY, with the same gate and flags as Contains.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Mod_BY; compare SetWhere_Mod_BY_Equals, which omits the tag and the
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Option-driven Mod_BY filter. For example ("x", "SW") adds the prefix match, while ("x", "Q")
    ''' adds nothing because "Q" matches no branch.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Mod_BY", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Count on a Nothing list would fail before the If can skip it; an empty list adds no InQuery
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Activ_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Activ_YN is compared as free text: nothing limits the value to particular letters, so "yes"
    ''' is sent as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Pattern matching on Activ_YN uses the same "String" tag and True flag as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Activ_YN, with the same blank gate as its siblings.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Activ_YN, the call the dispatcher makes for "ENC".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Same five-code dispatch as the other text columns, applied to Activ_YN. A blank value exits
    ''' before the option is even read.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on Activ_YN from the caller's list; the entries are not validated or trimmed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' NULL test on Activ_YN through the untyped overload.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' NOT NULL test on Activ_YN, always added.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_URL_TX Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Exact match on URL_TX via the untyped overload; the value is not normalised in any way
    ''' before it is passed on.
    ''' </summary>
    Public Sub SetWhere_URL_TX_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("URL_TX", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring search on URL_TX; characters in the value are passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_URL_TX_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on URL_TX; like every text setter here, it requires a value that is not blank
    ''' after trimming.
    ''' </summary>
    Public Sub SetWhere_URL_TX_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on URL_TX.
    ''' </summary>
    Public Sub SetWhere_URL_TX_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on URL_TX, distinct from the untyped Equals only by the tag and the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_URL_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Option dispatch for URL_TX. For example ("abc", "EW") adds an EndsWith criterion, and
    ''' ("abc", "") adds the untyped equality.
    ''' </summary>
    Public Sub SetWhere_URL_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("URL_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("URL_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' The list must exist, and an empty one is skipped; the InQuery object is set up in place
    ''' without AddCriteria.
    ''' </summary>
    Public Sub SetWhere_URL_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "URL_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional NULL test on URL_TX.
    ''' </summary>
    Public Sub SetWhere_URL_TX_IsNull()

        m_DataQuery.AddCriteria("URL_TX", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Unconditional NOT NULL test on URL_TX.
    ''' </summary>
    Public Sub SetWhere_URL_TX_IsNotNull()

        m_DataQuery.AddCriteria("URL_TX", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_UserName_TX Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Exact match on UserName_TX through the untyped overload, after the usual Nothing and blank
    ''' checks.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("UserName_TX", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on UserName_TX with the "String" tag and True flag.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on UserName_TX.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on UserName_TX.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on UserName_TX; plain Equals sends neither the tag nor the flag.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Five-code dispatch for UserName_TX; an unrecognised code leaves the query unchanged for this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_UserName_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("UserName_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("UserName_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on UserName_TX. A Nothing list throws on Count, and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "UserName_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on UserName_TX.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IsNull()

        m_DataQuery.AddCriteria("UserName_TX", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on UserName_TX.
    ''' </summary>
    Public Sub SetWhere_UserName_TX_IsNotNull()

        m_DataQuery.AddCriteria("UserName_TX", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Password_TX Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Equality on Password_TX with the text exactly as given; the same blank gate applies as for
    ''' every other string column.
    ''' </summary>
    Public Sub SetWhere_Password_TX_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Password_TX", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on Password_TX using the flagged four-argument form.
    ''' </summary>
    Public Sub SetWhere_Password_TX_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Password_TX.
    ''' </summary>
    Public Sub SetWhere_Password_TX_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Password_TX.
    ''' </summary>
    Public Sub SetWhere_Password_TX_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Password_TX.
    ''' </summary>
    Public Sub SetWhere_Password_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Option dispatch for Password_TX, identical in shape to the other text columns: C, E or
    ''' empty, SW, EW, ENC.
    ''' </summary>
    Public Sub SetWhere_Password_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Password_TX", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Password_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on Password_TX with a caller-owned list; the list must be non-Nothing and non-empty
    ''' to add anything.
    ''' </summary>
    Public Sub SetWhere_Password_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Password_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on Password_TX.
    ''' </summary>
    Public Sub SetWhere_Password_TX_IsNull()

        m_DataQuery.AddCriteria("Password_TX", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on Password_TX.
    ''' </summary>
    Public Sub SetWhere_Password_TX_IsNotNull()

        m_DataQuery.AddCriteria("Password_TX", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_ItemName_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Equality on ItemName_Editable_YN as free text through the untyped overload; any non-blank
    ''' value is accepted.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on ItemName_Editable_YN with the "String" tag and True flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on ItemName_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on ItemName_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on ItemName_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for ItemName_Editable_YN. For example ("N", "E") adds the untyped equality, and
    ''' ("N", "ENC") adds the flagged one.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on ItemName_Editable_YN; an empty list is skipped rather than producing an empty IN
    ''' set.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "ItemName_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on ItemName_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("ItemName_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on ItemName_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("ItemName_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Prices_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on Prices_Editable_YN, guarded by the blank check.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on Prices_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Prices_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Prices_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Prices_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for Prices_Editable_YN; a blank value returns before any option test, whatever the
    ''' code.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on Prices_Editable_YN from the given list.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Prices_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on Prices_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("Prices_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on Prices_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("Prices_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Costs_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on Costs_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on Costs_Editable_YN with the flagged form.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Costs_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Costs_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Costs_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for Costs_Editable_YN, using the same code table and the same E-before-ENC order as
    ''' its siblings.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on Costs_Editable_YN; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Costs_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on Costs_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("Costs_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on Costs_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("Costs_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_TargetMargin_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on TargetMargin_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on TargetMargin_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on TargetMargin_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on TargetMargin_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on TargetMargin_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for TargetMargin_Editable_YN; codes are compared exactly, so " C" with a leading
    ''' space matches nothing.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on TargetMargin_Editable_YN; an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "TargetMargin_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on TargetMargin_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on TargetMargin_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Ingredients_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on Ingredients_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on Ingredients_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Ingredients_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Ingredients_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Ingredients_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for Ingredients_Editable_YN across the five option codes.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on Ingredients_Editable_YN from the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Ingredients_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on Ingredients_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("Ingredients_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on Ingredients_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("Ingredients_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_AllFields_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on AllFields_Editable_YN. This filters only its own column; it does not
    ''' touch the other *_Editable_YN columns.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on AllFields_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on AllFields_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on AllFields_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on AllFields_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for AllFields_Editable_YN; an unknown code adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on AllFields_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "AllFields_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on AllFields_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("AllFields_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on AllFields_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("AllFields_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_ItemNumbers_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on ItemNumbers_Editable_YN; the list must exist, and an empty one is skipped.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "ItemNumbers_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on ItemNumbers_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_ScaleOptions_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "ScaleOptions_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on ScaleOptions_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_Units_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Units_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Units_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("Units_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on Units_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("Units_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "SetWhere_VendorPartNo_Editable_YN Codes"

#Region "Equals Where Phrases"
    ''' <summary>
    ''' Untyped equality on VendorPartNo_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_Equals(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, DataqueryOps._Equals)

    End Sub
#End Region

#Region "Contains Where Phrases"
    ''' <summary>
    ''' Substring match on VendorPartNo_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_Contains(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Contains, True)

    End Sub
    ''' <summary>
    ''' Prefix match on VendorPartNo_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_StartsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub

        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Startswith, True)

    End Sub
    ''' <summary>
    ''' Suffix match on VendorPartNo_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_EndsWith(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.EndsWith, True)

    End Sub
#End Region

#Region "Equals No Register Where Phrases"
    ''' <summary>
    ''' Flagged equality on VendorPartNo_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_EqualsNoCase(ByVal value As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals, True)

    End Sub
#End Region

    ''' <summary>
    ''' Dispatch for VendorPartNo_Editable_YN; like every dispatcher here, it adds at most one
    ''' criterion per call.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) = True Then Exit Sub
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' InQuery on VendorPartNo_Editable_YN; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "VendorPartNo_Editable_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Untyped NULL test on VendorPartNo_Editable_YN.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IsNull()

        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", "", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Untyped NOT NULL test on VendorPartNo_Editable_YN, the last setter in the class.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IsNotNull()

        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", "", DataqueryOps.IsNotNull)

    End Sub
#End Region

End Class
