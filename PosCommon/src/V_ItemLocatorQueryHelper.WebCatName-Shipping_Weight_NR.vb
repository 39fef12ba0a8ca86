' Builds filter criteria for the item locator query: each public method checks its input and, if
' it passes, adds one condition on a single column to the query object m_DataQuery held by the
' class. Text columns get single match-mode setters and a dispatcher keyed by a short option code.
' Numeric columns get equality and greater-than setters, and date columns get equality, range,
' truncated-date and comparison setters. Text and numeric columns also take an IN list, and every
' column has IsNull and IsNotNull tests. String inputs that are Nothing, blank or fail to parse
' add nothing, so callers can pass raw field values and only filled-in fields narrow the query.
Option Strict On

Imports GalriVik

Partial Public Class V_ItemLocatorQueryHelper
    Inherits BaseQueryHelper

#Region "QueryValues"

    ''' <summary>
    ''' Ends-with match on WebCatName. The trailing True argument to AddCriteria is passed for every
    ''' match mode in this file except plain equality, so the EqualsNoCase setters differ from the
    ''' plain Equals setters only by that flag.
    ''' </summary>
    Public Sub SetWhere_WebCatName_EndsWith(ByVal value As String)
        ' Nothing is rejected before Trim is called, because calling Trim on Nothing would throw a
        ' NullReferenceException.
        If value Is Nothing Then Exit Sub
        ' A whitespace-only value such as "   " trims to empty and adds no criterion; when the
        ' value does pass, it is stored untrimmed, surrounding spaces included.
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("WebCatName", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_WebCatName_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("WebCatName", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Picks the match mode from QueryOption: "C" contains, "E" or empty equals, "SW" starts with,
    ''' "EW" ends with, "ENC" equals with the True flag. Any other code matches no branch and the
    ''' call adds nothing.
    ''' </summary>
    Public Sub SetWhere_WebCatName(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' VB string = treats Nothing as equal to String.Empty, so a QueryOption of Nothing takes
        ' the "E" branch below.
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("WebCatName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            ' Only this branch omits the True flag, so "E" and "ENC" give the same column and
            ' operator and differ only in that flag.
            m_DataQuery.AddCriteria("WebCatName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("WebCatName", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("WebCatName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals,No Case
            m_DataQuery.AddCriteria("WebCatName", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Builds an IN criterion from a static list of strings. values must not be Nothing, because
    ''' Count is read first. An empty list adds nothing. The criterion is configured on the object
    ''' returned by DataQuery.NewQueryCriteria rather than through AddCriteria, and no data type is
    ''' set on it.
    ''' </summary>
    Public Sub SetWhere_WebCatName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "WebCatName"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The null tests pass String.Empty in the value argument and let the IsNull operator carry the
    ''' condition; the data type string still names the column's type.
    ''' </summary>
    Public Sub SetWhere_WebCatName_IsNull()
        m_DataQuery.AddCriteria("WebCatName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_WebCatName_IsNotNull()
        m_DataQuery.AddCriteria("WebCatName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality: the value must be non-blank and pass IsNumeric, and is then converted with
    ''' CDec so the criterion carries a Decimal.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        ' Zero counts as "no filter": "0" or "0.00" gives CDbl = 0 and the method returns, so this
        ' setter cannot select a zero Web_Link_ID.
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Web_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Unlike the equality setter, zero is allowed here, so "0" adds Web_Link_ID greater than 0.
    ''' The value goes to AddCriteria as the original string with data type "Decimal", without a
    ''' CDec conversion.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same IN pattern as WebCatName. The list holds strings even though this column's other
    ''' setters use "Decimal", and the values are not checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Web_Link_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as the Web_Link_ID equality: "12.50" adds Cost_NR equal to 12.5 as a Decimal,
    ''' while "abc", "  " or "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Negative numbers pass IsNumeric, so "-5" adds Cost_NR greater than -5. Blank or non-numeric
    ''' text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Builds a Cost_NR IN criterion the same way as the other list setters; an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Cost_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Date equality: the string must pass IsDate, and CDate then converts it using the current
    ''' culture's date parsing. The criterion carries the full DateTime, including any time part,
    ''' and sets no TruncDate.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("LastCount_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' The two-argument overload defaults TruncDateField to True, so range filters compare
    ''' truncated dates unless the caller passes False.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_LastCount_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds Between when both ends parse as dates; when only the start parses, it falls back to
    ''' equality on the start. A Nothing or blank start adds nothing even if EndValue is a valid
    ''' date, so there is no open-ended "up to end" case here.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        ' IsDate returns False for Nothing, so a missing EndValue is not dereferenced and sends
        ' the call to the equality fallback.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then 'both are dates - doit
            ' The criterion is filled in field by field on the object from NewQueryCriteria
            ' instead of through AddCriteria, because AddCriteria's shown uses take no end value
            ' or TruncDate.
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "LastCount_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = DataqueryOps.Between
            ' This Between branch sets no DataType, while the equality fallback below sets
            ' "DateTime" explicitly.
            c.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then 'if only start is valid then force equals
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "LastCount_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_LastCount_DT_Equals, except that TruncDate is forced to True, so the
    ''' criterion carries the date with truncation requested rather than the raw DateTime.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        c.colname = "LastCount_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        c.TruncDate = True
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than a string, so there is no parsing or blank check, and every call
    ''' adds a condition, including one for the default DateTime value.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("LastCount_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same as GreaterThan but with LessThan. Calling both brackets a strict range that excludes
    ''' both ends, unlike the Between built by the range setters.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("LastCount_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' IsNull test on LastCount_DT, with String.Empty in the value argument even though the column
    ''' type is "DateTime".
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_IsNull()
        m_DataQuery.AddCriteria("LastCount_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_LastCount_DT_IsNotNull()
        m_DataQuery.AddCriteria("LastCount_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Store_Ingredients_TX without the True flag; the other single-mode setters
    ''' below all pass True.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        ' Contains match with the True flag, same as the "C" code in the dispatcher below.
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same operator as the Equals setter above, but with the True flag.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same dispatcher as for WebCatName with the same five codes. Nothing or empty QueryOption
    ''' means plain equality, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals,No Case
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Store_Ingredients_TX. values must not be Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Store_Ingredients_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Last_Sale_DT follows the LastCount_DT rules: blank or unparseable text adds nothing, and
    ''' parsing uses CDate under the current culture.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        m_DataQuery.AddCriteria("Last_Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the LastCount_DT range does.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Between when both strings parse as dates, otherwise equality on the start if only it parses,
    ''' and nothing if the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then 'both are dates - doit
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Last_Sale_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = DataqueryOps.Between
            c.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then 'if only start is valid then force equals
            Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            c.colname = "Last_Sale_DT"
            c.value = CDate(StartValue)
            c.op = DataqueryOps._Equals
            c.TruncDate = TruncDateField
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Equality with TruncDate forced True, independent of any range setting.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_DateTrunc(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsDate(value) Then Exit Sub
        Dim c As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        c.colname = "Last_Sale_DT"
        c.value = CDate(value)
        c.op = DataqueryOps._Equals
        c.TruncDate = True
        c.DataType = "DateTime"
    End Sub

    ''' <summary>
    ''' No input checks, because the argument is already a DateTime.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' IsNull test on Last_Sale_DT, with String.Empty in the value argument.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Web_Inventory_Item_ID is handled as text: data type "String", with no IsNumeric check or
    ''' conversion. The value passes exactly as given once the blank check succeeds.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Option codes map as in the other text dispatchers. Only "E", empty or Nothing leave out the
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals,No Case
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list with string values, consistent with this column's "String" type elsewhere in the
    ''' file.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Web_Inventory_Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Web_Inventory_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Website_Title_TX; pair it with EqualsNoCase when the True flag is wanted.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Website_Title_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Website_Title_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Website_Title_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Website_Title_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same five-code dispatch for Website_Title_TX. A code such as "X" adds nothing, with no error
    ''' raised.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals,No Case
            m_DataQuery.AddCriteria("Website_Title_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Website_Title_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Website_Title_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Website_Title_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Website_Title_TX_IsNull()
        m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Website_Title_TX_IsNotNull()
        m_DataQuery.AddCriteria("Website_Title_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Website_Handle_TX; the trimmed copy is used only for the blank check.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_Contains(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_StartsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_EndsWith(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same dispatch rules as the other text columns: Nothing or empty QueryOption gives plain
    ''' equality, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If QueryOption = "C" Then 'Contains
            m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals
            m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then 'Starts With
            m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then 'Ends With
            m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals,No Case
            m_DataQuery.AddCriteria("Website_Handle_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' IN list on Website_Handle_TX. values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Website_Handle_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Website_Handle_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Website_Handle_TX_IsNull()
        m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Website_Handle_TX_IsNotNull()
        m_DataQuery.AddCriteria("Website_Handle_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same zero rule as the other Decimal equality setters: "0" adds nothing, while "2.5" adds
    ''' Shipping_Weight_NR equal to 2.5 after CDec.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_Equals(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If Not IsNumeric(value) Then Exit Sub
        If CDbl(value) = 0 Then Exit Sub
        m_DataQuery.AddCriteria("Shipping_Weight_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Accepts zero and negatives, so "0" adds Shipping_Weight_NR greater than 0. The value passes
    ''' as the unconverted string.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Exit Sub
        If String.IsNullOrEmpty(value.Trim) Then Exit Sub
        If IsNumeric(value) = False Then Exit Sub
        m_DataQuery.AddCriteria("Shipping_Weight_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' IN list on Shipping_Weight_NR. The values stay strings and are not checked with IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Shipping_Weight_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull test on Shipping_Weight_NR, with String.Empty in the value argument and data type
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Shipping_Weight_NR_IsNull()
        m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Shipping_Weight_NR_IsNotNull()
        m_DataQuery.AddCriteria("Shipping_Weight_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region

End Class
