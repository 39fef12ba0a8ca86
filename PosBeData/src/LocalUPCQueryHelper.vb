''' <summary>
''' Builds filter criteria for a query over the columns UPC_ID, UPC_TX, Item_ID, Primary_YN,
''' Ref_UPC_CD, Creat_DT, Creat_BY, Mod_DT, Mod_BY and Activ_YN, using the inherited m_DataQuery
''' object. Each SetWhere method checks its input and then either returns without doing anything or
''' hands one criterion (column name, value, type tag, operator) to m_DataQuery. Calling several
''' methods on the same instance puts several criteria into that one shared query object. Text
''' columns get equals, contains, starts-with, ends-with, a flagged equals, a code-driven variant
''' and an is-null test; decimal columns get equals, greater-than and is-null; date columns add a
''' range and a truncated-date equality. Blank or unparsable input is ignored rather than raising an
''' error, so an empty search input adds no criterion.
''' </summary>
Public Class LocalUPCQueryHelper
    Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' Does no setup of its own beyond the implicit MyBase.New() call that VB inserts.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Adds a Decimal equality on UPC_ID. Blank, non-numeric and zero input add nothing, so UPC_ID
    ''' = 0 cannot be requested this way. For example "0.00" passes IsNumeric, CDbl gives 0.0 and
    ''' the method exits, while "007" becomes 7D.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_Equals(ByVal value As String)
        ' The Nothing test must come first: calling value.Trim on Nothing would throw, and OrElse
        ' skips the Trim call in that case. Trim is used only for this emptiness test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' OrElse makes CDbl run only on text that IsNumeric accepted, so the conversion cannot
        ' fail here. CDbl is used only for the zero test.
        If Not IsNumeric(value) OrElse CDbl(value) = 0.0 Then
            Exit Sub
        End If
        ' The value goes in as a Decimal converted with CDec, not as the original text.
        m_DataQuery.AddCriteria("UPC_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the equality version, zero is accepted, so "0" yields UPC_ID &gt; 0. The original
    ''' string is passed with the "Decimal" tag instead of a converted number.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Needs no input, so it always adds exactly one criterion; the operator alone carries the
    ''' test.
    ''' </summary>
    Public Sub SetWhere_UPC_ID_IsNull()
        m_DataQuery.AddCriteria("UPC_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Only the emptiness check uses the trimmed text. The untrimmed value is what gets passed, so
    ''' " ab " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The pattern operators here and below pass an extra True argument that plain _Equals omits.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' Same checks as Contains; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_UPC_TX_Equals only in the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Chooses the operator from a code: "C" contains, "E" or empty equals, "SW" starts-with, "EW"
    ''' ends-with, "ENC" flagged equals. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String,
                                ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        ' Branches are tested in order and the first match wins, so an empty code reaches the "E"
        ' branch before "ENC" is checked. In VB, a Nothing string compares equal to String.Empty,
        ' so QueryOption = Nothing also gives plain equality.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Adds an is-null test on UPC_TX with no input to check.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as the UPC_ID equality: blank, non-numeric or zero input adds nothing, and the
    ''' value is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsNumeric(value) OrElse CDbl(value) = 0.0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Zero is allowed here, and the raw text is passed under the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Always adds one is-null criterion on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Primary_YN is handled like the other text columns. Only blank or Nothing input is rejected,
    ''' and the value is not checked against any fixed set of letters.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes the extra True argument, like the other pattern searches.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Primary_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Primary_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Flagged equality: same as the plain version plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same codes and order as SetWhere_UPC_TX. An empty or Nothing code gives plain
    ''' equality, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Primary_YN(ByVal value As String,
                                ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Always adds an is-null criterion on Primary_YN.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_IsNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Ref_UPC_CD is treated as text, not as a number, so "007" and "7" are different values here.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes the extra True argument, as the other pattern searches do.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ref_UPC_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Ref_UPC_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_Ref_UPC_CD_Equals apart from the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other text columns: "C", "E" or empty, "SW", "EW", "ENC".
    ''' Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD(ByVal value As String,
                                ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Always adds an is-null criterion on Ref_UPC_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_UPC_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_UPC_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds a DateTime equality on Creat_DT only when IsDate accepts the text. Unparsable text is
    ''' dropped without an error. CDate parses according to the current culture, so the same string
    ''' can mean different days on machines with different settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always requests date truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank start. When both ends parse, it builds a Between criterion from start to
    ''' end. When only the start parses (end blank, Nothing or invalid), it becomes an equality on
    ''' the start date. When the start does not parse, nothing is added. The fields are set directly
    ''' on the object NewQueryCriteria returns rather than passed through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' IsDate(Nothing) is False, so a missing EndValue falls through to the single-date branch
        ' instead of throwing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True, built the same way as the range
    ''' fallback. Invalid or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, which can never be Nothing, so there is no validation and a
    ''' criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds an is-null criterion on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Creat_BY follows the text-column pattern: blank or Nothing input is skipped, and the
    ''' untrimmed value is passed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes the extra True argument, as the other pattern searches do.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same as the plain equality plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven variant with the same codes and order as the other text columns. An empty or
    ''' Nothing code means plain equality.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String,
                                ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Always adds an is-null criterion on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors the Creat_DT equality: IsDate must accept the text, and the CDate result is passed
    ''' as "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument overload with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the Creat_DT range: both dates parse gives Between, only the start parses
    ''' gives equality on the start, and a blank or invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then
            Exit Sub
        End If

        ' A Nothing EndValue makes IsDate return False, so the else branch handles it.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Equality on Mod_DT with truncation always on. Blank or unparsable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' No checks are needed, because a DateTime argument always holds a value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds an is-null criterion on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mod_BY follows the same text rules as Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes the extra True argument, as the other pattern searches do.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only in the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same code table as the other text columns. Codes are compared exactly, and an unrecognised
    ''' one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String,
                                ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Always adds an is-null criterion on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is compared as free text; nothing limits the value to particular letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Passes the extra True argument, as the other pattern searches do.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Flagged equality, the same as the plain version plus True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns: "C", "E" or empty, "SW", "EW", "ENC". Any other
    ''' code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String,
                                ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Always adds an is-null criterion on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
End Class
