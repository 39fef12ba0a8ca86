Imports GalriVik

Partial Public Class V_Price_ChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Each SetWhere method adds one condition on a single column to m_DataQuery. Repeated calls
    ''' add further conditions rather than replacing earlier ones. Every column gets the same set of
    ''' helpers. String columns get Equals, Contains, StartsWith, EndsWith, EqualsNoCase, an
    ''' option-driven form, a list form and null tests; numeric columns get their own, smaller set.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN(ByVal value As String, ByVal QueryOption As String)
        ' Nothing is tested first because value.Trim on Nothing would throw
        ' NullReferenceException.
        If value Is Nothing Then Exit Sub
        ' A value that is blank after trimming adds no condition. A non-blank value is passed
        ' untrimmed, so " Y" is compared with its leading space.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' A code that matches none of these branches, such as "X" or "Contains", falls through
        ' every test, so the call adds nothing and raises no error.
        If QueryOption = "C" Then
            ' "C" adds a Contains test and passes the trailing True. StartsWith, EndsWith and ENC
            ' pass it too; only the E branch leaves it off.
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            ' "E" and an empty option both land here. In Visual Basic a Nothing string also
            ' compares equal to String.Empty, so passing Nothing for QueryOption gives this plain
            ' equals test as well.
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            ' An empty option already stops at the E branch, so this branch is reached with "ENC".
            ' It makes the same call as the EqualsNoCase helpers: equals with the trailing True.
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets up an IN test on this column. The column name, the InQuery operator and the caller's
    ''' list go onto the object returned by DataQuery.NewQueryCriteria, and the list's items are not
    ''' trimmed or checked for blanks.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check. An empty list returns
        ' before any criteria object is built.
        If (values.Count > 0) Then
            ' The object comes from DataQuery.NewQueryCriteria, while every other helper here goes
            ' through m_DataQuery.AddCriteria.
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "DeleteFromScale_YN"
            d.op = DataqueryOps.InQuery
            ' Items are kept as given. A list such as {"Y", " y", ""} keeps its padded and blank
            ' entries, whereas the single-value methods drop blank input.
            d.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no value, so the AddCriteria call runs on every call. Nothing is skipped here the way
    ''' blank or zero input is skipped in the value helpers.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_IsNull()
        ' String.Empty fills the value argument; the IsNull operator alone decides the test.
        m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_DeleteFromScale_YN_IsNotNull()
        ' As with IsNull, the value argument is String.Empty and the operator decides the test.
        m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds the plain equals test without the trailing True. For example, "N" adds a condition with
    ''' value "N", while "" or "   " adds none.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' "Y" adds a Contains test with the trailing True. The value is not trimmed, so "Y " is
    ''' searched for with its trailing space.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith uses the same two guards as the other string helpers: Nothing and whitespace-only
    ''' input return before m_DataQuery is touched.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' The EndsWith test likewise carries the trailing True flag that only the plain Equals form
    ''' omits.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Identical to the Equals method above except for the trailing True argument.
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Combines the single-operator methods above behind a QueryOption code: C, E, SW, EW or ENC.
    ''' The value checks are done once, before the option is read.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' The dispatch matches SetWhere_DeleteFromScale_YN. Each branch makes one AddCriteria
        ' call, so one call of this method makes at most one.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            ' Gives the same call as SetWhere_CalculateQtyFromPrice_YN_Equals for the same value;
            ' an empty or Nothing option lands here.
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            ' Gives the same call as SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase for the same
            ' value.
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As List(Of String))
        ' Even a one-item list such as {"N"} is set up with the InQuery operator rather than
        ' turned into an equals test.
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "CalculateQtyFromPrice_YN"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input counts as no filter: "  " leaves SendSpecialPrices_YN unrestricted,
    ''' while "Y" adds an equals test.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Identical to the Equals method above except for the trailing True argument.
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Trace for value "Y" and option "SW": both value guards pass, the C and E tests fail, and the
    ''' SW branch adds one StartsWith condition with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The caller's list becomes the IN values unchanged, so casing and spacing in its entries are
    ''' not normalised.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "SendSpecialPrices_YN"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' PLU_TX is passed with type "String" and no numeric conversion, unlike the tare and ID
    ''' columns. "0042" is sent as the four characters given, not as the number 42.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' With "00" the condition is a StartsWith test on the text "00", not on any numeric value.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Identical to the Equals method above except for the trailing True argument.
        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Trace for value "42" and option "EW": the C, E and SW tests fail, and the EW branch adds one
    ''' EndsWith condition on "42".
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The list items go to InQuery as strings, again with no numeric conversion of the PLU text.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "PLU_TX"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Like the other _YN columns, this is treated as free text: "yes" or "Y" is passed as written,
    ''' and the value is not restricted to one letter.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Identical to the Equals method above except for the trailing True argument.
        m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption is not trimmed, so " C" matches no branch and adds nothing, even though the
    ''' value itself passed the blank check.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Works like the other IN-list helpers, building the InQuery criteria for Override_Desc_YN
    ''' from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "Override_Desc_YN"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Override_Desc_YN_IsNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Trim is used only for the blank test. "Bread " is sent with its trailing space, so the
    ''' equals test compares the padded text.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Identical to the Equals method above except for the trailing True argument.
        m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Value is checked before option. A blank value returns before QueryOption is read, so ("",
    ''' "C") and ("", "X") both add nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Trace for value "rye" and option "C": the first branch adds a Contains condition and the
        ' remaining tests are not evaluated.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Each list entry is a whole description string; no splitting is done on the entries.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "Scale_Desc_TX"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' This numeric column runs IsNumeric, a zero check, then CDec with type "Decimal". For "2.5",
    ''' every check passes, CDbl gives 2.5 and CDec gives 2.5, which is added as an equals
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        ' A value such as "-0" passes IsNumeric and then reaches the zero check as CDbl 0, so it
        ' also adds nothing.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Non-numeric input such as "abc" is dropped silently instead of raising an error.
        If Not (IsNumeric(value)) Then Exit Sub
        ' Zero means no filter here: "0" or "0.00" gives CDbl 0 and returns before any condition
        ' is added. So this method never adds a condition for a zero tare. The GreaterThan method
        ' below has no zero check.
        If CDbl(value) = 0.0 Then Exit Sub
        ' IsNumeric and CDbl accept numbers beyond Decimal range. For example, "1E30" passes both
        ' checks and then throws OverflowException in CDec. Parsing in these calls follows the
        ' current culture, so "1,5" and "1.5" can read differently between machines.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' No CDbl or CDec conversion runs in this method. "1E30" passes IsNumeric and is handed to
    ''' AddCriteria as the text "1E30" with type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Negative input such as "-1" passes IsNumeric, so a greater-than -1 condition is added.
        If Not (IsNumeric(value)) Then Exit Sub
        ' The original string is passed rather than a converted Decimal. Zero is not rejected, so
        ' "0" adds a greater-than-zero condition.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Zero is not dropped here: {"0", "1.5"} keeps both items, whereas Equals with "0" adds no
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. The strings are not checked as numbers before being stored
        ' as the list values.
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "Wrapped_Tare_Wght_NR"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        ' The type passed is Decimal here, unlike the string columns, while the value argument
        ' stays String.Empty.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Like IsNull for this column, it passes type "Decimal" with an empty value argument.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same steps as SetWhere_Wrapped_Tare_Wght_NR_Equals, on Unwrapped_Tare_Wght_NR. For "0.75",
    ''' IsNumeric passes, CDbl gives 0.75, which is not zero, and CDec 0.75 is added with type
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' IsNumeric reads the untrimmed string. A value with a unit, such as "1.5kg", fails it and
        ' the method returns without a condition.
        If Not (IsNumeric(value)) Then Exit Sub
        ' Same zero rule as the wrapped tare: "0" adds no condition, so zero tares cannot be
        ' matched through this method.
        If CDbl(value) = 0.0 Then Exit Sub
        ' Same Decimal range limit as above: a value like "1E30" passes IsNumeric and CDbl but
        ' throws in CDec.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' With "0.5", this adds a GreaterThan condition that carries the text "0.5" and type
    ''' "Decimal", with no conversion in this method.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not (IsNumeric(value)) Then Exit Sub
        ' Passes the raw string, and zero is allowed, unlike the Equals method above.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Builds the InQuery criteria for the unwrapped tare from the caller's strings, without the
    ''' zero skip that Equals applies.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. The strings are not checked as numbers before being stored
        ' as the list values.
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "Unwrapped_Tare_Wght_NR"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Pairs with IsNull above; both pass type "Decimal" and String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ingredient text is matched as a whole string: "salt" adds an equals test on exactly "salt",
    ''' untrimmed and with no case flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' For text searches, Contains is the form that matches "salt" anywhere in the column, and it
    ''' passes the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Identical to the Equals method above except for the trailing True argument.
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Trace for value "salt" and option "C": the value guards pass, this first branch adds a
        ' Contains condition, and the later ElseIf tests are skipped.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Entries go into the IN values as full ingredient strings, with blanks and padding kept.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim d = DataQuery.NewQueryCriteria
            d.colname = "Ingredients_TX"
            d.op = DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Tests the column for null through the operator alone; String.Empty fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A numeric key column using the Decimal type. For "42", IsNumeric passes, CDbl gives 42,
    ''' which is not zero, and CDec gives 42 for the equals condition. A fractional string such as
    ''' "3.7" is not rejected and is passed as 3.7.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' A value with letters, such as "ID42", fails IsNumeric and adds nothing.
        If Not (IsNumeric(value)) Then Exit Sub
        ' A zero ID adds no condition, so "0" leaves the query unfiltered on this column.
        If CDbl(value) = 0.0 Then Exit Sub
        ' Same Decimal range limit as the tare methods: an IsNumeric value beyond Decimal range
        ' throws OverflowException in CDec.
        m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

End Class
