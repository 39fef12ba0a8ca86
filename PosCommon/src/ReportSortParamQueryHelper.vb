' Turns caller-supplied filter values into query conditions on the columns Sort_Param_ID,
' Sort_Param_Name_TX, Report_ID, Creat_DT, Creat_BY, Mod_DT, Mod_BY, Activ_YN, Default_YN and
' Sort_Param_CD. Each SetWhere method checks its input and, if the input is usable, adds one
' condition to the query object inherited from BaseQueryHelper, either through AddCriteria or by
' filling in a criterion returned by NewQueryCriteria. Input that fails a check is skipped
' silently rather than raising an error. The class keeps no state of its own, so every condition a
' caller sets lands on the same shared query object.
Imports GalriVik

''' <summary>
''' All methods write to the inherited m_DataQuery, which MyBase.DataQuery also reaches, so a caller
''' builds one filter by calling several SetWhere methods on a single instance.
''' </summary>
Public Class ReportSortParamQueryHelper
    Inherits BaseQueryHelper

#Region "Property Set Methods"

    ''' <summary>
    ''' Adds an exact match on the numeric id. Input that is blank, non-numeric or numerically zero
    ''' adds nothing: "12" filters on 12, while "0", "0.00", "abc" and "   " are all ignored.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_ID_Equals(value As String)
        ' AndAlso short-circuits from left to right, so Trim never runs on Nothing and CDbl never
        ' runs on non-numeric text, which would otherwise throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The string is converted to Decimal before it is stored, so the query receives a
            ' number and not text.
            m_DataQuery.AddCriteria("Sort_Param_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Unlike the Equals variant, zero is allowed here, so "0" adds a greater-than-0 test. The
    ''' value is passed on as the original string, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Sort_Param_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sort_Param_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Adds an IN test against every string in the list. An empty list adds nothing, and the list
    ''' must not be Nothing, because Count is read on it before any check.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            ' The criterion is obtained from the base class and filled in place. It is never
            ' passed to AddCriteria here, and no DataType is set on it.
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Sort_Param_ID"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Needs no input; it adds a null test on the id column, with String.Empty occupying the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_ID_IsNull()
        m_DataQuery.AddCriteria("Sort_Param_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub


    ''' <summary>
    ''' The opposite of the IsNull variant: it keeps only rows whose id column has a value.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sort_Param_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' The blank check trims only for the test. The untrimmed value is what gets stored, so " abc "
    ''' matches on the padded text.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses the CONTAINS operator with the extra True argument, which this class also passes for
    ''' the StartsWith, EndsWith and EqualsNoCase forms, but never for plain Equals.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub


    ''' <summary>
    ''' Same guard as the other text filters; matches names that begin with value under the
    ''' STARTSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Same guard; matches names that end with value under the ENDSWITH operator.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Same operator as Equals, but it adds the trailing True argument, which is the only
    ''' difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Chooses the operator from a short code: "C" contains, "E" equals, "SW" starts with, "EW"
    ''' ends with, "ENC" equals with the True flag. Any other code adds no condition, and the codes
    ''' are compared case-sensitively, so "c" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sort_Param_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same IN-list pattern as the id column, applied to the name text. A non-empty list is
    ''' required, and Nothing throws on Count.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Sort_Param_Name_TX"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Adds a null test on the name column; no caller value takes part.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Sort_Param_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub


    Public Sub SetWhere_Sort_Param_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sort_Param_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Same rule as the Sort_Param_ID Equals filter: "7" adds Report_ID = 7, while zero, blank or
    ''' non-numeric input is dropped.
    ''' </summary>
    Public Sub SetWhere_Report_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Report_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts zero and passes the raw string through, matching the Sort_Param_ID GreaterThan
    ''' behaviour.
    ''' </summary>
    Public Sub SetWhere_Report_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Report_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Builds an IN test on Report_ID from the given strings; an empty list leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Report_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Report_ID"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Keeps rows whose Report_ID has no value.
    ''' </summary>
    Public Sub SetWhere_Report_ID_IsNull()
        m_DataQuery.AddCriteria("Report_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub


    ''' <summary>
    ''' Keeps rows whose Report_ID is populated.
    ''' </summary>
    Public Sub SetWhere_Report_ID_IsNotNull()
        m_DataQuery.AddCriteria("Report_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact match on Creat_DT. Text that IsDate rejects is ignored, and accepted text is turned
    ''' into a Date by CDate, which reads it under the current culture.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Shorthand that always turns date truncation on, by delegating to the three-argument overload
    ''' with True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds either a BETWEEN or a single-date equality on Creat_DT. Which one depends on whether
    ''' EndValue is also a valid date, and TruncDateField is forwarded in both cases.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start disables the filter entirely, even if EndValue is a valid date; there is
        ' no end-only form.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds parse as dates, so a BETWEEN criterion is built. The two dates are not
            ' compared, so their order is whatever the caller passed.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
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
    ''' Equality on Creat_DT with TruncDate forced on. The result matches the fallback branch of the
    ''' range method when TruncDateField is True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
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
    ''' Takes a typed DateTime, so no parsing or blank check is needed; each call adds one strict
    ''' greater-than criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Strict less-than on Creat_DT. Pairing it with the GreaterThan method gives an open interval,
    ''' in contrast to the BETWEEN built by the range method.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT, tagged "DateTime", with no caller value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub


    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact, untrimmed text match on Creat_BY. Only whitespace-only or Nothing input is rejected.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY with the True flag; same guard as the other text filters.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same code-to-operator dispatch as the name column, applied to Creat_BY. An empty code means
    ''' plain equals, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' IN test on Creat_BY. The criterion is populated through MyBase.DataQuery, not through
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Creat_BY"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub


    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact Mod_DT match. Unparsable text is dropped instead of raising a conversion error,
    ''' because IsDate is tested before CDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form that always requests truncation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mod_DT counterpart of the Creat_DT range: a BETWEEN when both ends parse, equality on the
    ''' start when only the start parses, and nothing when the start is blank.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends are valid dates, so the condition is a BETWEEN on Mod_DT.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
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
    ''' Single-date Mod_DT equality with truncation always on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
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
    ''' Strict greater-than on Mod_DT from a typed value, with no input checks.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Strict less-than on Mod_DT from a typed value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub


    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact text match on Mod_BY; the value is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Dispatches on the QueryOption code exactly as the other text columns do. Codes are
    ''' case-sensitive, and unrecognised codes add no condition.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' IN test on Mod_BY. A non-empty, non-Nothing list is required for a condition to be added.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Mod_BY"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub


    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact text match on Activ_YN. Any non-blank string is accepted as it stands; no check
    ''' restricts it to particular letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Code-driven filter on Activ_YN. For example, ("Y", "E") adds equality, and ("Y", "X") adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' IN test on Activ_YN from the supplied strings.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Activ_YN"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Keeps rows whose Activ_YN has no value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub


    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact text match on Default_YN, with the same blank-only guard as Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Default_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub


    Public Sub SetWhere_Default_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Default_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Default_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same operator dispatch for Default_YN. An empty code falls to plain equality.
    ''' </summary>
    Public Sub SetWhere_Default_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' IN test on Default_YN. An empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Default_YN"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    Public Sub SetWhere_Default_YN_IsNull()
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub


    Public Sub SetWhere_Default_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact, untrimmed match on Sort_Param_CD.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Sort_Param_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub


    Public Sub SetWhere_Sort_Param_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Sort_Param_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    Public Sub SetWhere_Sort_Param_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Operator dispatch for Sort_Param_CD. Equality from "E" and from "ENC" differs only by the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sort_Param_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' IN test on Sort_Param_CD, built through MyBase.DataQuery like every other list filter in
    ''' this class.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dq As DataQueryCriteria
            dq = MyBase.DataQuery.NewQueryCriteria
            dq.colname = "Sort_Param_CD"
            dq.op = DataqueryOps.InQuery
            dq.StaticInValues = values
        End If
    End Sub


    Public Sub SetWhere_Sort_Param_CD_IsNull()
        m_DataQuery.AddCriteria("Sort_Param_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub


    ''' <summary>
    ''' Keeps rows whose Sort_Param_CD is populated.
    ''' </summary>
    Public Sub SetWhere_Sort_Param_CD_IsNotNull()
        m_DataQuery.AddCriteria("Sort_Param_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region


End Class
