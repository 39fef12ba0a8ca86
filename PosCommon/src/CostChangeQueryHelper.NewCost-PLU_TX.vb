' Builds WHERE filters for a cost-change query, with one public setter per column and comparison,
' each turning a caller's string input into a criterion on the query object held by the
' BaseQueryHelper base class. Numeric ID and code columns get Equals, GreaterThan, IN-list and
' null setters tagged "Decimal". The _YN flag columns and PLU_TX get string setters tagged
' "String". Each setter that takes a single value returns quietly on Nothing, empty or
' whitespace-only input, so callers can pass raw form fields and only filled ones reach the query.
' The setters keep no state of their own; everything they set lives in the base class's query
' object.
Imports GalriVik

Partial Public Class CostChangeQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' IN-list filter on NewCost. An empty list leaves the query untouched. The list must not be
    ''' Nothing, because Count is read before anything else. The entries are neither trimmed nor
    ''' checked as numbers; the caller's list is assigned as given to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_NewCost_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from the base class's DataQuery property, not the
            ' m_DataQuery field the other setters use. It is filled in field by field: column
            ' name, operator and list, instead of going through AddCriteria.
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "NewCost"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on NewCost. AddCriteria still takes a value argument, so String.Empty fills that
    ''' slot, and the "Decimal" tag matches the type the column's other setters use.
    ''' </summary>
    Public Sub SetWhere_NewCost_IsNull()
        m_DataQuery.AddCriteria("NewCost", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_NewCost_IsNotNull()
        m_DataQuery.AddCriteria("NewCost", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact match on Part_ID, with three gates: Nothing, blank after trimming, then IsNumeric plus
    ''' a nonzero test. So "   " returns early, while "0" and "abc" pass the first two gates but add
    ''' nothing. "42" is converted with CDec and passed as the Decimal 42, not as the string.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(value As String)
        ' The Nothing check must come first, since value.Trim on the next line would fail on a
        ' Nothing reference.
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        ' AndAlso short-circuits, so CDbl runs only once IsNumeric has accepted the string; with a
        ' plain And, "abc" would reach CDbl and throw. The zero test goes through Double, so
        ' "0.00" counts as zero and is skipped.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Part_ID",
                CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than filter on Part_ID. Unlike the Equals setter, zero passes: "0" adds Part_ID
    ''' greater than 0. The value is handed over as the original string rather than a CDec result,
    ''' with only the "Decimal" tag describing its type.
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Part_ID",
                value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' IN-list filter on Part_ID, built the same way as the NewCost list. No IsNumeric check is
    ''' made, so entries such as "7" and "x" both go into StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Part_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Part_ID take no input, so they need no guards and change the
    ''' query on every call.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Part_ID_IsNotNull()
        m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact string match on Order_YN. Trim only feeds the blank check and returns a new string, so
    ''' the untrimmed value reaches AddCriteria: " Y" is matched as " Y", not "Y".
    ''' </summary>
    Public Sub SetWhere_Order_YN_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Order_YN",
                value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Order_YN. The trailing True argument to AddCriteria is passed by the
    ''' Contains, StartsWith, EndsWith and EqualsNoCase setters, while the plain Equals setter
    ''' leaves it off.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Contains(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Order_YN",
                value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Order_YN_StartsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Order_YN",
                value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_Order_YN_EndsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Order_YN",
                value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Order_YN_Equals and differs from it only in
    ''' passing True as the extra AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Order_YN",
                value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Picks the Order_YN comparison from a short code: "C" contains, "E" exact, "SW" starts with,
    ''' "EW" ends with, "ENC" exact with the True argument. Any other code, such as "X", adds
    ''' nothing. The value guards run before the code is looked at, so a blank value adds nothing
    ''' whatever the code.
    ''' </summary>
    Public Sub SetWhere_Order_YN(value As String, QueryOption As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Order_YN",
                    value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Order_YN",
                    value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Order_YN",
                    value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Order_YN",
                    value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Order_YN",
                    value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list filter on Order_YN. As with the numeric columns, an empty list changes nothing and
    ''' the entries go across untrimmed.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Order_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Order_YN_IsNull()
        m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Order_YN_IsNotNull()
        m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact match on Order_Item_ID. "3.5" passes IsNumeric and becomes the Decimal 3.5. "0" and
    ''' "0.0" are treated as no filter at all rather than a search for ID zero.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Order_Item_ID",
                CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than filter on Order_Item_ID. Negative input such as "-1" is numeric and is passed
    ''' on as the string "-1", so it is not rejected the way zero is in the Equals setter.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_GreaterThan(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_Item_ID",
                value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Order_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Order_Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Order_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Order_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact match on Category_ID, with the same zero-means-no-filter rule: "0" adds nothing, while
    ''' "15" adds Category_ID equal to the Decimal 15.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID",
                CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than filter on Category_ID. It accepts "0", so a caller can ask for every row with a
    ''' positive Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID",
                value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact match on Sub_Category_ID. A value with surrounding spaces passes the blank check, and
    ''' the IsNumeric test and conversion run on the untrimmed string.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID",
                CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID",
                value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Sub_Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact match on Dept_ID. Non-numeric input such as "D1" is dropped silently with no error, so
    ''' a caller cannot tell it from an empty field.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID",
                CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID",
                value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Dept_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Mfg_Type_CD is handled as a number like the ID columns: a letter code such as "A" fails
    ''' IsNumeric and adds no filter, and only a nonzero number like "2" becomes a Decimal
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_Type_CD",
                CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than filter on Mfg_Type_CD. It passes the raw numeric string, for example "1", under
    ''' the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_GreaterThan(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_Type_CD",
                value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Mfg_Type_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact string match on Discontinued_YN. Unlike the numeric columns there is no IsNumeric or
    ''' zero gate, so "0" or "N" is added as given once it is not blank.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Discontinued_YN",
                value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Discontinued_YN_Contains(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Discontinued_YN",
                value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_StartsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Discontinued_YN",
                value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_EndsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Discontinued_YN",
                value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Discontinued_YN",
                value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Code-driven Discontinued_YN filter with the same table as the Order_YN version. "E", "" and
    ''' Nothing all pick the plain exact match without the True argument. "ENC" picks the exact
    ''' match with it, and "c" in lower case matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(value As String, QueryOption As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Discontinued_YN",
                    value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Discontinued_YN",
                    value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Discontinued_YN",
                    value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Discontinued_YN",
                    value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Discontinued_YN",
                    value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list filter on Discontinued_YN. Duplicate entries such as "Y","Y" are passed through as
    ''' they are, since the list goes straight into StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Discontinued_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact string match on TransmitToScale_YN, guarded like the other flag columns: Nothing and
    ''' whitespace-only input leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN",
                value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_Contains(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN",
                value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN",
                value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN",
                value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("TransmitToScale_YN",
                value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Code-driven TransmitToScale_YN filter. For example, "SW" with value "Y" adds a STARTSWITH
    ''' criterion with the True argument, and "EW" adds an ENDSWITH one with it too.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(value As String, QueryOption As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN",
                    value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransmitToScale_YN",
                    value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN",
                    value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN",
                    value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransmitToScale_YN",
                    value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "TransmitToScale_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null tests use the "String" tag for the flag columns, where the ID columns use
    ''' "Decimal", keeping each column's type tag the same across all its setters.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact string match on CalculateQtyFromPrice_YN. The value is passed untrimmed and without
    ''' the True argument that the NoCase variant adds.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Code-driven CalculateQtyFromPrice_YN filter. Only one branch can run per call, so asking for
    ''' both contains and exact matching takes two calls with different codes.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(value As String, QueryOption As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                    value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                    value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                    value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                    value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN",
                    value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list filter on CalculateQtyFromPrice_YN. The list must be non-Nothing, and an empty one
    ''' leaves the query as it was.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "CalculateQtyFromPrice_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact string match on SendSpecialPrices_YN, following the same guards and argument pattern
    ''' as the other _YN Equals setters.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                value, "String", DataqueryOps.STARTSWITH, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                value, "String", DataqueryOps.ENDSWITH, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Code-driven SendSpecialPrices_YN filter. "C" with "Y" adds a Contains criterion carrying
    ''' True, and an unknown code falls through every branch without touching the query.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(value As String, QueryOption As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                    value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                    value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                    value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                    value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN",
                    value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list filter on SendSpecialPrices_YN, filled in directly on the object from
    ''' NewQueryCriteria rather than through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "SendSpecialPrices_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
    ''' <summary>
    ''' Exact string match on PLU_TX, with the same Nothing and blank guards as the flag columns.
    ''' The value goes to AddCriteria untrimmed, tagged "String", and without the True argument.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(value As String)
        If (value Is Nothing) Then Return
        If (String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("PLU_TX",
                value, "String", DataqueryOps._Equals)
    End Sub
End Class
