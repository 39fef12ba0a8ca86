''' <summary>
''' Builds the filter conditions for a warehouse inventory expiration query by adding criteria to
''' the query object inherited from BaseQueryHelper. Each public method targets one column and one
''' comparison, and callers may invoke any number of them before the query runs. Numeric and date
''' filters take their input as text and check it with IsNumeric or IsDate. Text filters reject
''' blank input. Input that is Nothing, blank or fails its check is skipped without error, so an
''' unfilled field adds no condition. Most methods go through AddCriteria on m_DataQuery; the
''' IN-list and date-range methods instead set fields on a criterion obtained from NewQueryCriteria.
''' </summary>
Public Class V_WarehouseInventoryExpirationReportQueryHelper
    Inherits GalriVik.BaseQueryHelper
#Region " IQueryHelper WHERE Implementations "
    ' Filter Decimal Columns
    Public Sub SetWhere_Amnt_Nr_Equals(ByVal value As String)
        ' Adds an exact-match condition only when the value is non-null, not blank after trimming,
        ' numeric, and nonzero. The AndAlso chain stops at the first failed test, so Trim is never
        ' called on Nothing and CDbl is never reached for text such as "abc". Zero counts as "no
        ' filter": "0" or "0.00" gives CDbl 0 and nothing is added, so this method cannot select
        ' rows whose value is exactly zero.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec converts the text, so "12.50" is passed as the Decimal 12.5 rather than as the
            ' original string. A number with more digits than Decimal can hold still passes
            ' IsNumeric but makes CDec throw an OverflowException.
            m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals filter there is no zero test here, so "0" adds a condition for amounts
    ''' above zero and "-3" one for amounts above -3.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw string is passed, not a converted number, with "Decimal" given as the
            ' declared type; any conversion is left to AddCriteria.
            m_DataQuery.AddCriteria("Amnt_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing. A list that is Nothing throws a NullReferenceException, because
    ''' values.Count is read without a null check.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcAmnt_Nr As GalriVik.DataQueryCriteria
            ' The criterion comes from the DataQuery member rather than the m_DataQuery field the
            ' other filters use. It is configured by setting its fields directly rather than
            ' through AddCriteria, no DataType is set on it, and the list entries are not checked
            ' to be numeric.
            qcAmnt_Nr = DataQuery.NewQueryCriteria
            qcAmnt_Nr.colname = "Amnt_Nr"
            qcAmnt_Nr.op = GalriVik.DataqueryOps.InQuery
            qcAmnt_Nr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull pass String.Empty only to fill the value parameter; the operator alone
    ''' defines the condition.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IsNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter Decimal Columns
    Public Sub SetWhere_amnt_available_Equals(ByVal value As String)
        ' Follows the same rule as the other decimal Equals filters: "5" adds amnt_available = 5,
        ' while "0", "   " or "n/a" add nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("amnt_available", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative numbers are accepted here; a non-numeric string such as "ten" is skipped
    ''' because IsNumeric fails.
    ''' </summary>
    Public Sub SetWhere_amnt_available_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("amnt_available", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_amnt_available_IN_List(values As List(Of String))
        ' The strings in values are handed over unchanged as StaticInValues; they are not trimmed,
        ' converted to Decimal or filtered for blanks.
        If values.Count > 0 Then
            Dim qcamnt_available As GalriVik.DataQueryCriteria
            qcamnt_available = DataQuery.NewQueryCriteria
            qcamnt_available.colname = "amnt_available"
            qcamnt_available.op = GalriVik.DataqueryOps.InQuery
            qcamnt_available.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input is taken, so every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_amnt_available_IsNull()
        m_DataQuery.AddCriteria("amnt_available", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_amnt_available_IsNotNull()
        m_DataQuery.AddCriteria("amnt_available", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter Decimal Columns
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Department IDs use the decimal Equals pattern, so an ID of "0" adds no condition, while
        ' "17" adds Dept_ID = 17 as a Decimal.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The value stays a string here, so " 17" is passed with its leading space after IsNumeric
    ''' accepts it.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        ' Shares the IN-list behaviour above: an empty list is ignored and a Nothing list throws
        ' on Count.
        If values.Count > 0 Then
            Dim qcDept_ID As GalriVik.DataQueryCriteria
            qcDept_ID = DataQuery.NewQueryCriteria
            qcDept_ID.colname = "Dept_ID"
            qcDept_ID.op = GalriVik.DataqueryOps.InQuery
            qcDept_ID.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input check is needed because the call carries no value.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter String Columns
    Public Sub SetWhere_Dept_Name_Tx_Equals(ByVal value As String)
        ' A value made only of spaces is rejected by the Trim test, yet the untrimmed value is
        ' what gets passed, so " North " is compared with its spaces intact. Plain Equals omits
        ' the trailing True argument that the other text operators pass.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith each pass True as the last argument to AddCriteria, so
    ''' they share that setting with EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_Tx_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_Tx_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the Equals filter only by passing True as the final argument; the operator
    ''' stays _Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a code: "C" for contains, "E" or empty for exact, "SW" for
    ''' starts-with, "EW" for ends-with, "ENC" for equals with the True flag. Any other code,
    ''' including "c" or "e", adds nothing, and a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Text IN lists work like the decimal ones: entries are passed as given, an empty list adds
    ''' nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcDept_Name_Tx As GalriVik.DataQueryCriteria
            qcDept_Name_Tx = Me.DataQuery.NewQueryCriteria
            qcDept_Name_Tx.colname = "Dept_Name_Tx"
            qcDept_Name_Tx.op = GalriVik.DataqueryOps.InQuery
            qcDept_Name_Tx.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows whose department name is missing, which none of the value-based text filters
    ''' can do because they reject blank input.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Tx_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_Name_Tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter Decimal Columns
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' A warehouse ID of "0" is skipped by the nonzero test, so a caller cannot filter for
        ' warehouse zero through this method.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, zero included, and passes it to AddCriteria as the original
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The criterion is built from DataQuery.NewQueryCriteria and filled field by field; no
    ''' AddCriteria call is made in this method.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcWarehouse_ID As GalriVik.DataQueryCriteria
            qcWarehouse_ID = DataQuery.NewQueryCriteria
            qcWarehouse_ID.colname = "Warehouse_ID"
            qcWarehouse_ID.op = GalriVik.DataqueryOps.InQuery
            qcWarehouse_ID.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches inventory rows that have no warehouse ID at all.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter String Columns
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        ' Input "   " is skipped after trimming, while "Main" is passed as is for an exact
        ' comparison without the trailing True flag.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the last argument, as all three partial-match operators do.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as the Equals filter, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the department-name selector; "SW" with "Ma" routes to
    ''' StartsWith, and "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only the column name differs from the other text IN lists; the list itself is neither
    ''' trimmed nor checked.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcWarehouse_Name_TX As GalriVik.DataQueryCriteria
            qcWarehouse_Name_TX = Me.DataQuery.NewQueryCriteria
            qcWarehouse_Name_TX.colname = "Warehouse_Name_TX"
            qcWarehouse_Name_TX.op = GalriVik.DataqueryOps.InQuery
            qcWarehouse_Name_TX.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Placeholder value only; the IsNull operator needs no value.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter Decimal Columns
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Category IDs follow the decimal Equals rule: zero, blank and non-numeric text add
        ' nothing, and any other number is converted with CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "2.5" is accepted because IsNumeric allows fractions; the text itself, not a Decimal, is
    ''' what is passed.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' No numeric check is made on the entries, so a list holding "abc" is passed along unchanged.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcCategory_ID As GalriVik.DataQueryCriteria
            qcCategory_ID = DataQuery.NewQueryCriteria
            qcCategory_ID.colname = "Category_ID"
            qcCategory_ID.op = GalriVik.DataqueryOps.InQuery
            qcCategory_ID.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Finds rows with no category assigned.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter String Columns
    Public Sub SetWhere_catname_Equals(ByVal value As String)
        ' The trimmed value is tested but the untrimmed one is passed, so "Dairy " is compared
        ' with its trailing space.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The True flag is passed here, as with the other partial matches.
    ''' </summary>
    Public Sub SetWhere_catname_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_catname_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_catname_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Only the final True argument separates this method from the Equals filter.
    ''' </summary>
    Public Sub SetWhere_catname_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "C" with "dai" adds Contains; "ENC" adds _Equals with the True flag; "" or Nothing falls
    ''' into the plain "E" branch.
    ''' </summary>
    Public Sub SetWhere_catname(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("catname", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list leaves the query unchanged; each entry of a non-empty list becomes one value
    ''' of the IN test.
    ''' </summary>
    Public Sub SetWhere_catname_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qccatname As GalriVik.DataQueryCriteria
            qccatname = Me.DataQuery.NewQueryCriteria
            qccatname.colname = "catname"
            qccatname.op = GalriVik.DataqueryOps.InQuery
            qccatname.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows where the category name is missing.
    ''' </summary>
    Public Sub SetWhere_catname_IsNull()
        Me.m_DataQuery.AddCriteria("catname", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_catname_IsNotNull()
        Me.m_DataQuery.AddCriteria("catname", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter Decimal Columns
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' Sub-category IDs skip zero like the other ID filters, so "0" leaves the query unchanged.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Negative numbers pass IsNumeric, so "-1" adds a greater-than condition with the text "-1".
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Reads the count before touching the list, so a Nothing argument throws before any criterion
    ''' is created.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcSub_Category_ID As GalriVik.DataQueryCriteria
            qcSub_Category_ID = DataQuery.NewQueryCriteria
            qcSub_Category_ID.colname = "Sub_Category_ID"
            qcSub_Category_ID.op = GalriVik.DataqueryOps.InQuery
            qcSub_Category_ID.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Finds rows with no sub-category.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter String Columns
    Public Sub SetWhere_subcatname_Equals(ByVal value As String)
        ' Blank text is ignored after trimming; any other text is passed as it came.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains passes True as its last argument.
    ''' </summary>
    Public Sub SetWhere_subcatname_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_subcatname_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_subcatname_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds _Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_subcatname_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Codes are compared exactly, so "sw" matches no branch and adds nothing, while "SW" adds
    ''' StartsWith.
    ''' </summary>
    Public Sub SetWhere_subcatname(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("subcatname", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entries are passed unchanged; blank strings inside the list are not removed.
    ''' </summary>
    Public Sub SetWhere_subcatname_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcsubcatname As GalriVik.DataQueryCriteria
            qcsubcatname = Me.DataQuery.NewQueryCriteria
            qcsubcatname.colname = "subcatname"
            qcsubcatname.op = GalriVik.DataqueryOps.InQuery
            qcsubcatname.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows whose sub-category name is missing.
    ''' </summary>
    Public Sub SetWhere_subcatname_IsNull()
        Me.m_DataQuery.AddCriteria("subcatname", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_subcatname_IsNotNull()
        Me.m_DataQuery.AddCriteria("subcatname", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter Decimal Columns
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Item IDs use the nonzero rule: "42" adds Item_ID = 42 as a Decimal, and "0" adds
        ' nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted and the raw text is passed, unlike the Equals filter, which converts it.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same IN-list construction as the other ID columns, read through DataQuery with no DataType
    ''' set.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcItem_ID As GalriVik.DataQueryCriteria
            qcItem_ID = DataQuery.NewQueryCriteria
            qcItem_ID.colname = "Item_ID"
            qcItem_ID.op = GalriVik.DataqueryOps.InQuery
            qcItem_ID.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows with no item ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter String Columns
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' "   " is skipped, while "Milk 1L" is passed untrimmed for an exact comparison without
        ' the True flag.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains adds the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the Equals filter only by the final True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same five codes apply; a code outside the five, or a blank value, adds no condition.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is handed over unchanged as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcName_TX As GalriVik.DataQueryCriteria
            qcName_TX = Me.DataQuery.NewQueryCriteria
            qcName_TX.colname = "Name_TX"
            qcName_TX.op = GalriVik.DataqueryOps.InQuery
            qcName_TX.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows with no item name.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter DateTime Columns
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so text that cannot be read as a date adds nothing instead of
        ' throwing. The parsed DateTime is passed with "DateTime" as the type, and no TruncDate
        ' flag is set, unlike the DateTrunc filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload forwards to the three-argument one with TruncDateField set to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is checked for Nothing or blank, so a blank start adds nothing even when
    ''' EndValue is a valid date. A start that fails IsDate likewise adds nothing.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both strings parse as dates, one Between criterion holds the start in value and
            ' the end in Endvalue. Their order is not checked, so a start later than the end is
            ' passed as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qcProduct_Exp_DT As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcProduct_Exp_DT.colname = "Product_Exp_DT"
                qcProduct_Exp_DT.value = CDate(StartValue)
                qcProduct_Exp_DT.Endvalue = CDate(EndValue)
                qcProduct_Exp_DT.op = GalriVik.DataqueryOps.Between
                ' TruncDate takes the caller's flag here; through the two-argument overload it is
                ' True.
                qcProduct_Exp_DT.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qcProduct_Exp_DT As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qcProduct_Exp_DT.colname = "Product_Exp_DT"
                qcProduct_Exp_DT.value = CDate(StartValue)
                qcProduct_Exp_DT.op = GalriVik.DataqueryOps._Equals
                qcProduct_Exp_DT.TruncDate = TruncDateField
                ' DataType is set only on this single-date branch; the Between criterion above
                ' leaves it as NewQueryCriteria returned it.
                qcProduct_Exp_DT.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives the same criterion as the range method with a valid start, an unusable end and
    ''' TruncDateField True: one equality on the date with TruncDate forced on.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim qcProduct_Exp_DT As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qcProduct_Exp_DT.colname = "Product_Exp_DT"
            qcProduct_Exp_DT.value = CDate(value)
            qcProduct_Exp_DT.op = GalriVik.DataqueryOps._Equals
            qcProduct_Exp_DT.TruncDate = True
            qcProduct_Exp_DT.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing or blank check and AddCriteria is called
    ''' on every call.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Also unvalidated; the value is passed exactly as received, with no TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value slot; the condition is the null test on the expiration
    ''' date.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ' Filter String Columns
    Public Sub SetWhere_upc_tx_Equals(ByVal value As String)
        ' UPC text is kept as a string, so leading zeros survive, but surrounding spaces are also
        ' passed because the trimmed copy is used only for the blank test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the UPC passes the True flag like the other partial matches.
    ''' </summary>
    Public Sub SetWhere_upc_tx_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_upc_tx_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_upc_tx_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Only the final True argument separates this method from the Equals filter.
    ''' </summary>
    Public Sub SetWhere_upc_tx_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, "EW" with "1234" adds EndsWith on upc_tx, while an empty QueryOption gives the
    ''' exact match without the True flag.
    ''' </summary>
    Public Sub SetWhere_upc_tx(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("upc_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entries are passed unchanged, so codes with different spacing are not merged.
    ''' </summary>
    Public Sub SetWhere_upc_tx_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qcupc_tx As GalriVik.DataQueryCriteria
            qcupc_tx = Me.DataQuery.NewQueryCriteria
            qcupc_tx.colname = "upc_tx"
            qcupc_tx.op = GalriVik.DataqueryOps.InQuery
            qcupc_tx.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Matches rows with no UPC recorded.
    ''' </summary>
    Public Sub SetWhere_upc_tx_IsNull()
        Me.m_DataQuery.AddCriteria("upc_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_upc_tx_IsNotNull()
        Me.m_DataQuery.AddCriteria("upc_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
