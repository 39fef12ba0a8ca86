''' <summary>
''' Builds filter criteria for a query over sale-detail option rows. Each call adds one criterion to
''' m_DataQuery, a query object inherited from GalriVik.BaseQueryHelper. Callers make several
''' SetWhere calls in a row, and the criteria pile up on that shared query; nothing here removes or
''' replaces one. Input arrives mostly as strings and is screened first: null or whitespace-only
''' values add nothing, numeric columns need IsNumeric, and date columns need IsDate before CDate
''' converts them. Every column gets the same family of setters: exact match, pattern matches, a
''' code-driven dispatcher, comparisons or ranges, and an IsNull test.
''' </summary>
Public Class PosSaleDtlOptionQueryHelper : Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' Adds an equality test on Sale_Dtl_Option_ID. In VB, a Double compared with Nothing is
    ''' compared with 0, so the second guard drops zero. For example, "0" or "0.00" adds no
    ''' criterion, while "12" passes both checks and reaches AddCriteria as the Decimal 12 through
    ''' CDec. Blank, null and non-numeric strings are skipped silently rather than raising an error.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Option_ID_Equals(ByVal value As String)
        ' Trim is used only for the blank test; the untrimmed string is what gets checked and
        ' converted afterwards.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) AndAlso Not CDbl(value) = Nothing Then
                m_DataQuery.AddCriteria("Sale_Dtl_Option_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, zero passes here. The original string, not a converted Decimal,
    ''' goes to AddCriteria with the "Decimal" type name, so "0" adds a greater-than-zero criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Option_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) Then
                m_DataQuery.AddCriteria("Sale_Dtl_Option_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds a criterion. String.Empty only fills the value position
    ''' next to the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_Option_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_Option_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Uses the same guard chain as the Sale_Dtl_Option_ID equality setter, here for
    ''' Options_Category_ID. A category ID of 0 is therefore ignored rather than matched.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) AndAlso Not CDbl(value) = Nothing Then
                m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the raw string through, so "7" and "7.0" reach AddCriteria as different strings even
    ''' though both are numeric.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) Then
                m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Calling this twice adds two identical IsNull criteria, because nothing here checks for
    ''' duplicates.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Options_Value_ID. Zero and non-numeric input are dropped, which leaves the query
    ''' unfiltered on this column.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) AndAlso Not CDbl(value) = Nothing Then
                m_DataQuery.AddCriteria("Options_Value_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Negative numbers pass IsNumeric, so "-1" adds a criterion just as a positive number would.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) Then
                m_DataQuery.AddCriteria("Options_Value_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test on Options_Value_ID, with no input check because there is no input.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IsNull()
        m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Text equality without the trailing flag. It differs from EqualsNoCase below only in that
    ''' EqualsNoCase passes True. Whitespace-only strings are rejected, but an accepted value keeps
    ''' any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the last AddCriteria argument, the same
    ''' flag EqualsNoCase adds to _Equals.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Value_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Value_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same column and operator as SetWhere_Options_Value_TX_Equals; the trailing True is the only
    ''' difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to one of the calls above: "C" is contains, "E" is plain equality,
    ''' "SW" is starts-with, "EW" is ends-with, and "ENC" is equality with the True flag. VB's =
    ''' treats Nothing as equal to "", so a null QueryOption takes the plain-equality path, just as
    ''' "" does. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Options_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Options_Value_TX. It passes the "String" type name, where the numeric columns
    ''' pass "Decimal".
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_IsNull()
        m_DataQuery.AddCriteria("Options_Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Order_BY_NR equality drops zero like the ID columns, so an order number of 0 cannot be
    ''' matched through this setter.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) AndAlso Not CDbl(value) = Nothing Then
                m_DataQuery.AddCriteria("Order_BY_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps the string form of the number, the same as the other GreaterThan setters, rather than
    ''' converting it with CDec.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsNumeric(value) Then
                m_DataQuery.AddCriteria("Order_BY_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the null test on Order_BY_NR whenever it is called.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_IsNull()
        m_DataQuery.AddCriteria("Order_BY_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact text match on Options_Value_Name_TX, with no trailing flag. Null or blank input leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Options_Value_Name_TX, with the trailing True shared by all the pattern setters.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Value_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code-to-operator mapping as SetWhere_Options_Value_TX. Unknown codes add
    ''' nothing, and a null or empty code gives plain equality.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Options_Value_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Options_Value_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Options_Value_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Options_Value_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact text match on Options_Category_Name_TX. Input that is blank after Trim is ignored.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Options_Category_Name_TX. The value is passed as given, and any wildcard
    ''' handling is left to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Options_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatcher for Options_Category_Name_TX. The checks run in order, and the first
    ''' matching code decides the operator.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on Options_Category_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT. IsDate and CDate both parse using the current culture, so a string
    ''' with day and month digits can be read differently on a machine with other regional settings.
    ''' Text that cannot be parsed adds nothing. The full value from CDate, including any time part,
    ''' is used, and no TruncDate flag is set, unlike the DateTrunc setter.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Chooses the criterion from which inputs parse. If both parse as dates, it builds Between
    ''' from StartValue to EndValue. If only the start parses, it builds _Equals on the start alone.
    ''' If the start is blank, it builds nothing, even when EndValue is a valid date. For example, a
    ''' valid start with an empty or null end falls to the single-date branch, because IsDate
    ''' returns False for either.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If Microsoft.VisualBasic.IsDate(StartValue) AndAlso Microsoft.VisualBasic.IsDate(EndValue) Then
                ' The criterion comes from NewQueryCriteria, and its fields are set directly on
                ' it; no AddCriteria call follows in either branch.
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                ' DataType is left as NewQueryCriteria returns it here; only the single-date
                ' branch below sets it to "DateTime".
                criteria.op = GalriVik.DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf Microsoft.VisualBasic.IsDate(StartValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same criterion shape as the single-date Range branch, except that TruncDate is always True
    ''' whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsDate(value) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(value)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, so no parsing or blank check happens, and the caller's value, including its
    ''' time part, goes straight to AddCriteria. Date is a value type, so there is no null case: an
    ''' unset Date is still added as a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Used with GreaterThan, this builds a window from two separate criteria. Unlike the Range
    ''' setters, it never sets TruncDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Creat_DT, with the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Creat_BY, using the same blank guard as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Creat_BY, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatcher for Creat_BY, with the same mapping as the other text columns. A null code
    ''' behaves like "" and gives plain equality.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirrors the Creat_DT equality setter, including culture-dependent parsing and the absence of
    ''' a TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branch logic as the Creat_DT range: Between when both strings are dates, _Equals on the
    ''' start when only it parses, and nothing when the start is blank.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If Microsoft.VisualBasic.IsDate(StartValue) AndAlso Microsoft.VisualBasic.IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                ' As in the Creat_DT range, DataType is not set on the Between criterion.
                criteria.op = GalriVik.DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf Microsoft.VisualBasic.IsDate(StartValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Truncated-date equality on Mod_DT; TruncDate is forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If Microsoft.VisualBasic.IsDate(value) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(value)
                criteria.op = GalriVik.DataqueryOps._Equals
                criteria.TruncDate = True
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the criterion with no validation, because the argument is already a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' A strict upper bound on Mod_DT when paired with the GreaterThan setter.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact match on Mod_BY; blank or null input is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatcher for Mod_BY. Codes other than C, E, SW, EW, ENC and "" are ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted for Activ_YN; nothing limits the value to particular
    ''' characters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatcher for Activ_YN, with the same mapping as every other text column. For example,
    ''' ("Y", "E") adds a plain equality test, and ("Y", "ENC") adds the flagged equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN. Like the other IsNull setters, it adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

End Class
