' Adds filter criteria for item columns to the query object inherited from BaseQueryHelper, one
' public method per column and kind of test. Text columns get equality and pattern tests, plus a
' dispatcher that picks the test from a short option code. Numeric columns get Equals and
' GreaterThan tests. Every column gets an IN-list method and an IsNull method, and all but
' Store_Name_TX also get IsNotNull. Each call adds to the same m_DataQuery, or fills a criteria
' object from MyBase.DataQuery, so a caller builds a compound filter by calling several methods in
' turn. Blank or unusable input adds nothing, so callers can pass raw form fields without checking
' them first.
Imports GalriVik

Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper

    'Method to set WHERE clause on Scale_Desc_TX
    Public Sub SetWhere_Scale_Desc_TX(value As String, QueryOption As String)
        ' The guard tests the trimmed text but later lines pass the untrimmed value. For example,
        ' "   " trims to "" and returns with no criterion added, while " ham" is matched with its
        ' leading space.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        'TK-05571
        If QueryOption = "C" Then
            ' Option "C" selects CONTAINS and passes the trailing True flag. The prefix and suffix
            ' branches below pass the same flag. For example, value "cheese" with option "C" adds
            ' a contains test on Scale_Desc_TX.
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E" and an empty option both land here, giving a plain equality test without the
            ' True flag. Because this test runs before the "ENC" branch, an empty option never
            ' reaches that branch. A code that matches no branch, such as "X", falls through and
            ' adds nothing.
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            ' "SW" adds a starts-with test.
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            ' "EW" adds an ends-with test.
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" adds equality with the True flag, which is the same call the EqualsNoCase
            ' methods make for other columns.
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    'Method to set WHERE clause on Scale_Desc_TX
    Public Sub SetWhere_Scale_Desc_TX_IN_List(values As List(Of String))
        ' An empty list returns before any criteria object is created, so an empty IN list never
        ' reaches the query.
        If values.Count <= 0 Then
            Return
        End If

        ' This method fills a criteria object returned by MyBase.DataQuery.NewQueryCriteria
        ' instead of calling AddCriteria. The column, operator and list are set on that object as
        ' properties.
        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Scale_Desc_TX"
        Criteria.op = DataqueryOps.InQuery
        ' The list is assigned as given. Its entries stay strings and are not trimmed or checked
        ' here.
        Criteria.StaticInValues = values
    End Sub


    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        ' There is no caller value and no guard. String.Empty fills the value slot, and "String"
        ' names the column type as in the other Scale_Desc_TX calls.
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        ' Mirrors the IsNull call, differing only in the ISNOTNULL operator.
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Wrapped_Tare_Wght_NR
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(value As String)
        ' OrElse short-circuits, so CDbl runs only after IsNumeric succeeds, and text like "abc"
        ' returns without a conversion error. Any value that converts to 0.0, such as "0" or
        ' "0.00", is also skipped, so this method cannot add an equality-to-zero test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0.0 Then
            Return
        End If
        ' The string is converted to Decimal before being passed. For example, "2.50" becomes
        ' 2.5D, tagged "Decimal".
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Wrapped_Tare_Wght_NR
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(value As String)
        ' Unlike Equals, zero is accepted here, so "0" adds a greater-than-zero test. Negative
        ' numbers such as "-1" also pass the guard.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Return
        End If
        ' The value goes in as the original string rather than a converted Decimal, with "Decimal"
        ' given as its type name.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    'Method to set WHERE clause on Wrapped_Tare_Wght_NR
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(values As List(Of String))
        ' An empty list adds nothing. A non-empty list is stored as strings even though the column
        ' is numeric.
        If values.Count <= 0 Then
            Return
        End If

        ' The same NewQueryCriteria pattern as the text IN lists, keyed on Wrapped_Tare_Wght_NR.
        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Wrapped_Tare_Wght_NR"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        ' "Decimal" is the type name here, matching the column's other calls, while the value slot
        ' is still String.Empty.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        ' The not-null counterpart of the previous method.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Unwrapped_Tare_Wght_NR
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(value As String)
        ' The same guard as the wrapped tare Equals: blank, non-numeric and zero inputs add
        ' nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0.0 Then
            Return
        End If
        ' Converts to Decimal before adding. For example, "0.15" is passed as 0.15D.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Unwrapped_Tare_Wght_NR
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(value As String)
        ' Zero passes this guard, so "0" is a valid lower bound here but not for Equals.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Return
        End If
        ' Passes the raw string, not a converted Decimal.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    'Method to set WHERE clause on Unwrapped_Tare_Wght_NR
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(values As List(Of String))
        ' Empty lists are skipped. Otherwise the list is set on a new criteria object.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Unwrapped_Tare_Wght_NR"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        ' Null test on Unwrapped_Tare_Wght_NR, with no caller value.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        ' Not-null test on the same column.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Ingredients_TX
    Public Sub SetWhere_Ingredients_TX_Equals(value As String)
        ' Plain equality without the True flag. Whitespace-only input is skipped, but other values
        ' keep their spacing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' This is the same call the dispatcher makes for "E" or an empty option.
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Ingredients_TX
    Public Sub SetWhere_Ingredients_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Contains test with the True flag, matching the dispatcher's "C" branch.
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    'Method to set WHERE clause on Ingredients_TX
    Public Sub SetWhere_Ingredients_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Starts-with test, matching the dispatcher's "SW" branch.
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    'Method to set WHERE clause on Ingredients_TX
    Public Sub SetWhere_Ingredients_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Ends-with test, matching the dispatcher's "EW" branch.
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    'Method to set WHERE clause on Ingredients_TX
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Differs from the Equals method only by the trailing True argument. This is the same call
        ' as the dispatcher's "ENC" branch.
        m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    'Method to set WHERE clause on Ingredients_TX
    Public Sub SetWhere_Ingredients_TX(value As String, QueryOption As String)
        ' Uses the same option mapping as the Scale_Desc_TX dispatcher. For example, ("flour",
        ' "SW") adds a starts-with test, while ("flour", "sw") matches no branch under a
        ' case-sensitive comparison.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        'TK-05571
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' An empty option is caught here first, so it always means plain equality.
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' "ENC" is reached only for that exact code, because the empty case has already been
            ' handled above.
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    'Method to set WHERE clause on Ingredients_TX
    Public Sub SetWhere_Ingredients_TX_IN_List(values As List(Of String))
        ' Empty lists add nothing. For example, {"a","b"} becomes an InQuery criterion on
        ' Ingredients_TX.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Ingredients_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNull()
        ' Null test with no caller value.
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        ' Not-null test with no caller value.
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Ingredients_ID
    Public Sub SetWhere_Ingredients_ID_Equals(value As String)
        ' Numeric guard: "12" passes, while "", "x" and "0" return early.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0.0 Then
            Return
        End If
        ' "12" is converted to 12D before being added as an equality test.
        m_DataQuery.AddCriteria("Ingredients_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Ingredients_ID
    Public Sub SetWhere_Ingredients_ID_GreaterThan(value As String)
        ' Any numeric text passes, including "0".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Return
        End If
        ' The string is sent unconverted, with type name "Decimal".
        m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    'Method to set WHERE clause on Ingredients_ID
    Public Sub SetWhere_Ingredients_ID_IN_List(values As List(Of String))
        ' The entries stay strings even though the column's other tests use "Decimal".
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Ingredients_ID"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNull()
        ' Null test, type name "Decimal".
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        ' Not-null test, type name "Decimal".
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Shelf_Life_TX
    Public Sub SetWhere_Shelf_Life_TX_Equals(value As String)
        ' Exact match without the True flag. Blank input adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Shelf_Life_TX
    Public Sub SetWhere_Shelf_Life_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Contains with the True flag, same as the dispatcher's "C".
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    'Method to set WHERE clause on Shelf_Life_TX
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Starts-with with the True flag.
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    'Method to set WHERE clause on Shelf_Life_TX
    Public Sub SetWhere_Shelf_Life_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Ends-with with the True flag.
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    'Method to set WHERE clause on Shelf_Life_TX
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Equality with the True flag, same as the dispatcher's "ENC".
        m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    'Method to set WHERE clause on Shelf_Life_TX
    Public Sub SetWhere_Shelf_Life_TX(value As String, QueryOption As String)
        ' The option dispatcher for Shelf_Life_TX. The blank-value check runs before the option is
        ' read, so ("", "C") adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        'TK-05571
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E" or an empty option.
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Only the literal "ENC" reaches this branch.
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    'Method to set WHERE clause on Shelf_Life_TX
    Public Sub SetWhere_Shelf_Life_TX_IN_List(values As List(Of String))
        ' An empty list returns without creating criteria.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Shelf_Life_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        ' Null test, "String" type name.
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        ' Not-null test.
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Product_Life_TX
    Public Sub SetWhere_Product_Life_TX_Equals(value As String)
        ' Blank input is skipped. Otherwise the value is matched exactly, without the True flag.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Product_Life_TX
    Public Sub SetWhere_Product_Life_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Contains, with the True flag.
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    'Method to set WHERE clause on Product_Life_TX
    Public Sub SetWhere_Product_Life_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Starts-with, with the True flag.
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    'Method to set WHERE clause on Product_Life_TX
    Public Sub SetWhere_Product_Life_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Ends-with, with the True flag.
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    'Method to set WHERE clause on Product_Life_TX
    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Equality plus the True flag.
        m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    'Method to set WHERE clause on Product_Life_TX
    Public Sub SetWhere_Product_Life_TX(value As String, QueryOption As String)
        ' Same mapping as the other dispatchers: "C", "E" or empty, "SW", "EW", and "ENC". Any
        ' other code adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        'TK-05571
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    'Method to set WHERE clause on Product_Life_TX
    Public Sub SetWhere_Product_Life_TX_IN_List(values As List(Of String))
        ' An empty list adds nothing.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Product_Life_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNull()
        ' Null test on Product_Life_TX.
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        ' Not-null test on Product_Life_TX.
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Dept_Num_ID
    Public Sub SetWhere_Dept_Num_ID_Equals(value As String)
        ' Zero is rejected, so "0" and "0.0" add no department equality test. Non-numeric text is
        ' rejected before CDbl runs.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0.0 Then
            Return
        End If
        ' For example, "41" becomes 41D.
        m_DataQuery.AddCriteria("Dept_Num_ID", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Dept_Num_ID
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(value As String)
        ' "0" is accepted here, giving a greater-than-zero test.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Return
        End If
        ' Raw string, type name "Decimal".
        m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    'Method to set WHERE clause on Dept_Num_ID
    Public Sub SetWhere_Dept_Num_ID_IN_List(values As List(Of String))
        ' Empty lists are skipped. Values are kept as strings.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Dept_Num_ID"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Dept_Num_ID_IsNull()
        ' Null test with type name "Decimal".
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
        ' Not-null test.
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Target_Margin_NR
    Public Sub SetWhere_Target_Margin_NR_Equals(value As String)
        ' "0" or "0.00" are skipped because they convert to 0.0. Other values such as "0.35"
        ' continue.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0.0 Then
            Return
        End If
        ' "0.35" becomes 0.35D.
        m_DataQuery.AddCriteria("Target_Margin_NR", CType(value, [Decimal]), "Decimal", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Target_Margin_NR
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(value As String)
        ' Zero and negative numbers pass. For example, "-5" adds a greater-than test against "-5".
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Return
        End If
        ' The string is passed as-is.
        m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    'Method to set WHERE clause on Target_Margin_NR
    Public Sub SetWhere_Target_Margin_NR_IN_List(values As List(Of String))
        ' An empty list adds nothing.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Target_Margin_NR"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Target_Margin_NR_IsNull()
        ' Null test on Target_Margin_NR.
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
        ' Not-null test on Target_Margin_NR.
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Store_Ingredients_TX
    Public Sub SetWhere_Store_Ingredients_TX_Equals(value As String)
        ' Exact match, no True flag. Whitespace-only input is ignored.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Store_Ingredients_TX
    Public Sub SetWhere_Store_Ingredients_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Contains with the True flag.
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    'Method to set WHERE clause on Store_Ingredients_TX
    Public Sub SetWhere_Store_Ingredients_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Starts-with with the True flag.
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    'Method to set WHERE clause on Store_Ingredients_TX
    Public Sub SetWhere_Store_Ingredients_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Ends-with with the True flag.
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    'Method to set WHERE clause on Store_Ingredients_TX
    Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Same operator as Equals, plus the True flag.
        m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    'Method to set WHERE clause on Store_Ingredients_TX
    Public Sub SetWhere_Store_Ingredients_TX(value As String, QueryOption As String)
        ' The dispatcher for Store_Ingredients_TX. Both value and option are compared as given,
        ' without trimming.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        'TK-05571
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E" or an empty option.
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Literal "ENC" only.
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    'Method to set WHERE clause on Store_Ingredients_TX
    Public Sub SetWhere_Store_Ingredients_TX_IN_List(values As List(Of String))
        ' An empty list returns without creating criteria.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Store_Ingredients_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_IsNull()
        ' Null test.
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_IsNotNull()
        ' Not-null test.
        m_DataQuery.AddCriteria("Store_Ingredients_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    'Method to set WHERE clause on Store_Name_TX
    Public Sub SetWhere_Store_Name_TX_Equals(value As String)
        ' Blank input adds nothing. Otherwise this is an exact match without the True flag.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    'Method to set WHERE clause on Store_Name_TX
    Public Sub SetWhere_Store_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Contains with the True flag.
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
    End Sub

    'Method to set WHERE clause on Store_Name_TX
    Public Sub SetWhere_Store_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Starts-with with the True flag.
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
    End Sub

    'Method to set WHERE clause on Store_Name_TX
    Public Sub SetWhere_Store_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Ends-with with the True flag.
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
    End Sub

    'Method to set WHERE clause on Store_Name_TX
    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        ' Equality with the True flag.
        m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)

    End Sub

    'Method to set WHERE clause on Store_Name_TX
    Public Sub SetWhere_Store_Name_TX(value As String, QueryOption As String)
        ' For example, ("Main", "EW") adds an ends-with test on Store_Name_TX, and ("Main", "")
        ' adds plain equality.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Return
        End If
        'TK-05571
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' An empty option lands here before the "ENC" branch.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only by the exact code "ENC".
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    'Method to set WHERE clause on Store_Name_TX
    Public Sub SetWhere_Store_Name_TX_IN_List(values As List(Of String))
        ' An empty list adds nothing. Otherwise the list is stored on new criteria.
        If values.Count <= 0 Then
            Return
        End If

        Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        Criteria.colname = "Store_Name_TX"
        Criteria.op = DataqueryOps.InQuery
        Criteria.StaticInValues = values
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNull()
        ' Null test on Store_Name_TX. It is the last Store_Name_TX method, with no IsNotNull
        ' counterpart.
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

End Class
