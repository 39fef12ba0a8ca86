' Turns filter inputs, mostly strings from a caller, into criteria on the query object this class
' inherits, with one family of SetWhere methods for each column of a vendor catalog header row.
' Each method first screens its input, converts what survives to the column's type, and then adds
' the criterion in one of two ways: it calls AddCriteria with a column name, value, type tag and
' operator, or it takes an object from NewQueryCriteria and sets its fields. Blank, non-numeric,
' zero or unparsable values are dropped without any error being raised. Numeric columns carry the
' "Decimal" tag, date columns "DateTime" and text columns "String". Every call adds to the
' criteria already on the shared query, so filters from several calls combine, and none of these
' methods removes or replaces an earlier one.
Imports GalriVik.DataqueryOps
Imports GalriVik

''' <summary>
''' Holds no state of its own: every method reads and writes through the m_DataQuery field and the
''' DataQuery member inherited from BaseQueryHelper, so all filters meant for one query must be set
''' on the same instance.
''' </summary>
Public Class VendorCatalogHeaderQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Adds an equality test on Vendor_Catalog_Header_ID only when the text is a non-zero number;
    ''' blank, non-numeric and zero input add nothing and raise no error.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_Equals(ByVal value As String)
        ' Trim is used only for the blank test, and the untrimmed text goes on to IsNumeric and
        ' CDec, which both accept surrounding spaces, so " 42 " ends up as the Decimal 42.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) OrElse CDbl(value) = 0 Then
        Else
            ' CDec makes the value a Decimal to match the "Decimal" tag; zero was already screened
            ' out by the CDbl test above, so both "0" and "0.00" add nothing.
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the equality method, zero is accepted here, so "0" yields a greater-than-zero test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) Then
        Else
            ' The text is passed on as given rather than converted with CDec, leaving the handling
            ' of the string under the "Decimal" tag to AddCriteria.
            Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", value, "Decimal", GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN test over the caller's identifier strings; an empty list adds nothing, and a
    ''' list that is Nothing raises a NullReferenceException at the Count check.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            ' No AddCriteria call follows on this path; the column, operator and values are set
            ' directly on the object that NewQueryCriteria returns, reached through DataQuery
            ' rather than m_DataQuery.
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Vendor_Catalog_Header_ID"
            m.op = InQuery
            ' The entries are not checked with IsNumeric or converted, so each string reaches the
            ' criterion exactly as the caller wrote it.
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no caller value, so String.Empty fills the value argument while the "Decimal" tag and
    ''' the IsNull operator carry the meaning.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", String.Empty, "Decimal", IsNull)
    End Sub
    ''' <summary>
    ''' Because calls accumulate, calling both this and the IsNull method on one query leaves both
    ''' criteria in place together.
    ''' </summary>
    Public Sub SetWhere_Vendor_Catalog_Header_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_Catalog_Header_ID", String.Empty, "Decimal", IsNotNull)
    End Sub

    ''' <summary>
    ''' Vendor_ID uses the same screening as the header ID: "7" adds Vendor_ID equal to 7, while
    ''' "0", "x" or "   " add nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) OrElse CDbl(value) = 0 Then
        Else
            ' IsNumeric has already passed, so CDec here receives text that reads as a number,
            ' such as "15" or " 15.0 ".
            Me.m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Negative numbers also pass IsNumeric, so "-1" gives a test for Vendor_ID greater than -1.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same shape as the header ID list: the object gets only colname, op and StaticInValues, and
    ''' no "Decimal" tag is set on it.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Vendor_ID"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests take no input, so they are never skipped the way blank text is
    ''' skipped by the other methods.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", IsNull)
    End Sub
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Name_TX without the fifth AddCriteria argument, which is the only difference
    ''' from the EqualsNoCase method below.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            ' The untrimmed value is used, so "abc " with a trailing space is passed including
            ' that space.
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match; like the StartsWith and EndsWith variants, it passes True as the fifth
    ''' AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match: "ab" becomes a StartsWith criterion with True, so the match depends on how
    ''' AddCriteria applies that operator to "ab".
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix counterpart of StartsWith, with the same blank screening and the same trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as Name_TX_Equals, but adds True as the fifth argument, the
    ''' same flag that the pattern matches pass.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" for contains, "E" or empty for equals without
    ''' the fifth argument, "SW" for starts-with, "EW" for ends-with and "ENC" for equals with True;
    ''' any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            ' A QueryOption of Nothing compares equal to String.Empty under Visual Basic string
            ' equality, so it takes the "E" branch just as an empty code does.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Text IN list: the entries are neither trimmed nor filtered, so a list holding only "" still
    ''' counts as non-empty and builds a criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Name_TX"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty here is only the unused value argument; the "String" tag and the IsNull
    ''' operator define the test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact equality on Creat_DT; text that IsDate rejects adds nothing, and unlike the DateTrunc
    ''' method no TruncDate flag is set on this criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            ' CDate parses using the current culture, so the same text can give different dates
            ' under different regional settings; IsDate above applies the same rules, so text that
            ' passes it converts without error.
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Shortcut that asks for truncation by passing True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Has three outcomes: a blank start adds nothing; a start and end that both parse give
    ''' Between; a start that parses with a blank or unparsable end falls back to equality on the
    ''' start alone. A start that is not blank but does not parse adds nothing, whatever the end is.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim m As DataQueryCriteria
        ' Only StartValue is tested for blank; an EndValue of Nothing makes IsDate return False,
        ' which sends the call to the single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'Do Nothing
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' value holds the start and Endvalue the end, in the order the caller passed them; the
            ' two are not swapped or reordered.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Creat_DT"
            m.value = CDate(StartValue)
            m.Endvalue = CDate(EndValue)
            m.op = Between
            ' TruncDateField is stored as given, so the two-argument overload always yields a
            ' truncated range and callers pass False to leave TruncDate off.
            m.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' For example, a start that parses and an EndValue of "" give Creat_DT equal to the
            ' start, with the same TruncDate setting the range would have used.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Creat_DT"
            m.value = CDate(StartValue)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = TruncDateField
            ' This branch also sets DataType to "DateTime", the same tag that the
            ' AddCriteria-based date methods pass.
            m.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Builds the same criterion as the range's single-date fallback, except that TruncDate is
    ''' always True here.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Dim m As DataQueryCriteria
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Creat_DT"
            m.value = CDate(value)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = True
            m.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no blank or parse screening and every
    ''' call adds a criterion, even one holding DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict upper bound; used together with GreaterThan on the same column, it limits Creat_DT
    ''' from both sides with no TruncDate flag set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", LessThan)
    End Sub

    ''' <summary>
    ''' The "DateTime" tag goes with an empty string value because the null test has no operand to
    ''' convert.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY; whitespace-only input such as "  " is treated as blank and skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Creat_BY with the trailing True, so "mi" is passed as a substring pattern.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same screening as Contains; only the StartsWith operator differs.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match; the pattern is sent untrimmed, so " x" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Creat_BY equality with True, the flagged counterpart of Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Worked cases: ("smi", "SW") adds a StartsWith criterion with True; ("smi", "") adds a plain
    ''' equality; ("smi", "X") adds nothing; and ("", "C") adds nothing, because the value is
    ''' screened before the code is read.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creat_BY IN list; all strings go to StaticInValues unchanged, and the blank check used by
    ''' the single-value methods is not applied per entry.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Creat_BY"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY; it always adds a criterion, regardless of any earlier Creat_BY
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", IsNotNull)
    End Sub


    ''' <summary>
    ''' Same rules as Creat_DT_Equals, applied to Mod_DT: text that parses gives an exact DateTime
    ''' equality, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, just as the Creat_DT shortcut does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Branch choice for Mod_DT: start and end both dates gives Between; start a date with end
    ''' blank gives equality on the start; start blank adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim m As DataQueryCriteria
        ' The start is trimmed only for this test; IsDate and CDate below see the original text.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'Do Nothing
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The Between branch sets value and Endvalue but does not set DataType.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Mod_DT"
            m.value = CDate(StartValue)
            m.Endvalue = CDate(EndValue)
            m.op = Between
            ' With TruncDateField False, the range keeps whatever time of day the parsed strings
            ' carry, because TruncDate is left False.
            m.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Reached when EndValue is blank, Nothing or unparsable while the start parses; the
            ' end is then ignored entirely.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Mod_DT"
            m.value = CDate(StartValue)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = TruncDateField
            m.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always-truncated single-date test on Mod_DT, with the same screening as Mod_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Dim m As DataQueryCriteria
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Mod_DT"
            m.value = CDate(value)
            m.op = GalriVik.DataqueryOps._Equals
            ' TruncDate is fixed to True here instead of coming from a parameter, and this is the
            ' only difference from the range fallback.
            m.TruncDate = True
            m.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No screening: every DateTime passed is added as a strict lower bound on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GreaterThan)
    End Sub
    ''' <summary>
    ''' Every DateTime passed is added as a strict upper bound, with no TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", LessThan)
    End Sub

    ''' <summary>
    ''' Mod_DT null test; the "DateTime" tag is passed even though the value is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY, passed without the fifth argument; text is never converted, unlike
    ''' the numeric columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY substring match; any non-blank text is accepted as the pattern.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Mod_BY, flagged with True like the other pattern operators.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Mod_BY; an input of only spaces is skipped by the blank test, not sent as a
    ''' pattern.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from Mod_BY_Equals only by the True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same code table as the other text dispatchers; an unrecognised code such as "c" in lower
    ''' case matches no branch unless the project compares strings as text, and then nothing is
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY IN list; a single-entry list still goes through InQuery rather than becoming an
    ''' equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Mod_BY"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the Mod_BY null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN; this column is filtered as plain text, so only blank input is
    ''' screened out.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Activ_YN, passing True like the other pattern methods.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN equality with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("Y", "ENC") adds an equality with True, while ("Y", Nothing) takes the "E" branch
    ''' and adds the equality without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Activ_YN IN list: ("Y", "N") as a list builds one InQuery criterion holding both strings.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Activ_YN"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN; it takes no input and is never skipped.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Import_Username_TX, with the same blank rule as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Import_Username_TX with True.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Import_Username_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Import_Username_TX equality with True.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches Import_Username_TX through the shared code table; the value check runs first, so
    ''' a blank value never reaches the code test.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Import_Username_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Import_Username_TX IN list; a Nothing list fails at Count rather than being skipped.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Import_Username_TX"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Import_Username_TX null test.
    ''' </summary>
    Public Sub SetWhere_Import_Username_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", IsNull)
    End Sub
    Public Sub SetWhere_Import_Username_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Import_Username_TX", String.Empty, "String", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Import_Password_TX; the value is passed as given.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Import_Password_TX with True.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Import_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Import_Password_TX equality with True.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Import_Password_TX dispatcher; "EW" picks the EndsWith operator, and "E" or an empty code
    ''' picks the plain equality.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Import_Password_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Import_Password_TX IN list built through NewQueryCriteria, like the other list methods.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Import_Password_TX"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Import_Password_TX null test.
    ''' </summary>
    Public Sub SetWhere_Import_Password_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", IsNull)
    End Sub
    Public Sub SetWhere_Import_Password_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Import_Password_TX", String.Empty, "String", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Import_Code_TX; because the column is tagged "String", numeric-looking text
    ''' such as "007" is not converted and keeps its leading zeros.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Import_Code_TX with True.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Import_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Import_Code_TX equality with True.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Import_Code_TX dispatcher; for example ("A1", "C") adds a Contains criterion for "A1".
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        Else
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Import_Code_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Import_Code_TX IN list; an empty list returns without touching the query.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Import_Code_TX"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Import_Code_TX null test.
    ''' </summary>
    Public Sub SetWhere_Import_Code_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", IsNull)
    End Sub
    Public Sub SetWhere_Import_Code_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Import_Code_TX", String.Empty, "String", IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Store_Catalog_ID: "3" adds 3 as a Decimal, while "0" is treated like
    ''' blank input and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) OrElse CDbl(value) = 0 Then
        Else
            Me.m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Store_Catalog_ID greater-than; zero is allowed, and the text is passed without CDec.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Store_Catalog_ID IN list; the strings are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Store_Catalog_ID"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Store_Catalog_ID null test, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", IsNull)
    End Sub
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime equality on Items_LastUpdate_DT, with no TruncDate flag set.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Items_LastUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Items_LastUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three-way branching as the other date ranges, for Items_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim m As DataQueryCriteria
        ' A StartValue of Nothing is caught here by the Is Nothing test, before Trim is called on
        ' it.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'Do Nothing
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Items_LastUpdate_DT"
            m.value = CDate(StartValue)
            m.Endvalue = CDate(EndValue)
            ' Between with the start as value and the end as Endvalue.
            m.op = Between
            m.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Single-date fallback taken when the end does not parse; the criterion also gets
            ' DataType "DateTime".
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Items_LastUpdate_DT"
            m.value = CDate(StartValue)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = TruncDateField
            m.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always-truncated equality on Items_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Dim m As DataQueryCriteria
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Items_LastUpdate_DT"
            m.value = CDate(value)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = True
            m.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Strict lower bound on Items_LastUpdate_DT, added without any check.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Items_LastUpdate_DT", value, "DateTime", GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict upper bound on Items_LastUpdate_DT, added without any check.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Items_LastUpdate_DT", value, "DateTime", LessThan)
    End Sub

    ''' <summary>
    ''' Items_LastUpdate_DT null test.
    ''' </summary>
    Public Sub SetWhere_Items_LastUpdate_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Items_LastUpdate_DT", String.Empty, "DateTime", IsNull)
    End Sub
    Public Sub SetWhere_Items_LastUpdate_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Items_LastUpdate_DT", String.Empty, "DateTime", IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Items_Last_Request_ID; "12.5" passes IsNumeric and is added as the
    ''' Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) OrElse CDbl(value) = 0 Then
        Else
            Me.m_DataQuery.AddCriteria("Items_Last_Request_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Items_Last_Request_ID greater-than; zero and negative values are accepted.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Items_Last_Request_ID", value, "Decimal", GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Items_Last_Request_ID IN list.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Items_Last_Request_ID"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Items_Last_Request_ID null test.
    ''' </summary>
    Public Sub SetWhere_Items_Last_Request_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Items_Last_Request_ID", String.Empty, "Decimal", IsNull)
    End Sub
    Public Sub SetWhere_Items_Last_Request_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Items_Last_Request_ID", String.Empty, "Decimal", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime equality on Category_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Category_LastUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Category_LastUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Category_LastUpdate_DT range, with the same outcomes for blank, full and start-only input.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim m As DataQueryCriteria
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'Do Nothing
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Both bounds are parsed with CDate, so each follows the current culture's date order.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Category_LastUpdate_DT"
            m.value = CDate(StartValue)
            m.Endvalue = CDate(EndValue)
            m.op = Between
            m.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Start-only fallback: an equality on the start using the caller's truncation choice.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Category_LastUpdate_DT"
            m.value = CDate(StartValue)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = TruncDateField
            m.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always-truncated equality on Category_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Dim m As DataQueryCriteria
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Category_LastUpdate_DT"
            m.value = CDate(value)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = True
            m.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Strict lower bound on Category_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Category_LastUpdate_DT", value, "DateTime", GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict upper bound on Category_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Category_LastUpdate_DT", value, "DateTime", LessThan)
    End Sub

    ''' <summary>
    ''' Category_LastUpdate_DT null test.
    ''' </summary>
    Public Sub SetWhere_Category_LastUpdate_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Category_LastUpdate_DT", String.Empty, "DateTime", IsNull)
    End Sub
    Public Sub SetWhere_Category_LastUpdate_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_LastUpdate_DT", String.Empty, "DateTime", IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Category_Last_Request_ID; zero and non-numeric text are skipped.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) OrElse CDbl(value) = 0 Then
        Else
            Me.m_DataQuery.AddCriteria("Category_Last_Request_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Category_Last_Request_ID greater-than, with the text passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Category_Last_Request_ID", value, "Decimal", GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Category_Last_Request_ID IN list.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Category_Last_Request_ID"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Category_Last_Request_ID null test.
    ''' </summary>
    Public Sub SetWhere_Category_Last_Request_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Category_Last_Request_ID", String.Empty, "Decimal", IsNull)
    End Sub
    Public Sub SetWhere_Category_Last_Request_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_Last_Request_ID", String.Empty, "Decimal", IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime equality on Nutrifacts_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Nutrifacts_LastUpdate_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Nutrifacts_LastUpdate_DT range, following the same branches as the other date columns.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim m As DataQueryCriteria
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            'Do Nothing
        ElseIf IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Between branch for Nutrifacts_LastUpdate_DT; both strings have already passed
            ' IsDate.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Nutrifacts_LastUpdate_DT"
            m.value = CDate(StartValue)
            m.Endvalue = CDate(EndValue)
            m.op = Between
            m.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Start-only fallback on Nutrifacts_LastUpdate_DT.
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Nutrifacts_LastUpdate_DT"
            m.value = CDate(StartValue)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = TruncDateField
            m.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always-truncated equality on Nutrifacts_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsDate(value) Then
        Else
            Dim m As DataQueryCriteria
            m = Me.m_DataQuery.NewQueryCriteria()
            m.colname = "Nutrifacts_LastUpdate_DT"
            m.value = CDate(value)
            m.op = GalriVik.DataqueryOps._Equals
            m.TruncDate = True
            m.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Strict lower bound on Nutrifacts_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", value, "DateTime", GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict upper bound on Nutrifacts_LastUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", value, "DateTime", LessThan)
    End Sub

    ''' <summary>
    ''' Nutrifacts_LastUpdate_DT null test.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", String.Empty, "DateTime", IsNull)
    End Sub
    Public Sub SetWhere_Nutrifacts_LastUpdate_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_LastUpdate_DT", String.Empty, "DateTime", IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Nutrifacts_Last_Request_ID; "0" adds nothing, while "5" adds the Decimal
    ''' 5.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) OrElse CDbl(value) = 0 Then
        Else
            Me.m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Nutrifacts_Last_Request_ID greater-than; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            'Do Nothing
        ElseIf Not IsNumeric(value) Then
        Else
            Me.m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", value, "Decimal", GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Nutrifacts_Last_Request_ID IN list; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim m As DataQueryCriteria
            m = Me.DataQuery.NewQueryCriteria()
            m.colname = "Nutrifacts_Last_Request_ID"
            m.op = InQuery
            m.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Nutrifacts_Last_Request_ID null test.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", String.Empty, "Decimal", IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Nutrifacts_Last_Request_ID, the last column handled by this helper.
    ''' </summary>
    Public Sub SetWhere_Nutrifacts_Last_Request_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Nutrifacts_Last_Request_ID", String.Empty, "Decimal", IsNotNull)
    End Sub

End Class
