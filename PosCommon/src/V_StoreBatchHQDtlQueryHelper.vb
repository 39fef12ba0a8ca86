' Turns caller-supplied strings, dates and lists into filter criteria on the query object
' inherited from BaseQueryHelper. Each column gets the same family of setters: exact, partial and
' no-case text matches, numeric equality and greater-than, inclusion lists, and null tests. Date
' columns add ranges, whole-day matches and open-ended comparisons. Most setters check their input
' first and add nothing when it is blank, non-numeric, zero or not a date, so a caller can pass
' raw form fields and only the filled ones narrow the result. A setter whose checks pass either
' calls AddCriteria or fills in an object obtained from NewQueryCriteria, and nothing here runs
' the query or removes criteria.
Imports GalriVik

''' <summary>
''' The methods hold no state of their own and return nothing; they act only through the inherited
''' query members. Column names are literal strings repeated in every method of a group, so renaming
''' a column means changing each of those strings.
''' </summary>
Public Class V_StoreBatchHQDtlQueryHelper
    Inherits BaseQueryHelper

#Region "Query Criteria"

    ''' <summary>
    ''' Four checks run in order and short-circuit: Nothing, blank after trimming, not numeric, then
    ''' zero. Input such as " 42 " passes all four and is sent as the Decimal 42, while "0" or
    ''' "0.00" adds no criterion at all, so equality with zero cannot be expressed through this
    ''' setter.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_Dtl_ID_Equals(ByVal value As String)
        ' CDbl is reached only after IsNumeric has succeeded, so the zero test cannot fail on
        ' malformed text. Trim is used only for the blank test; the untrimmed text is what gets
        ' converted.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec before it is handed over, whereas the GreaterThan
            ' setter passes the original string. A numeric string beyond the Decimal range, such
            ' as "1E30", passes IsNumeric and CDbl but makes CDec throw OverflowException.
            m_DataQuery.AddCriteria("Store_Batch_HQ_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals there is no zero test, so "0" and negative input such as "-5" both produce a
    ''' criterion. The string itself is handed over together with the type name "Decimal", with no
    ''' conversion here.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_Dtl_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_Batch_HQ_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Only a non-empty list sets up a criterion, and an empty list leaves the query as it was
    ''' rather than matching nothing. The list must not be Nothing, because Count is read before any
    ''' other check and would raise NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            ' The criterion object comes from NewQueryCriteria on the base DataQuery member rather
            ' than the m_DataQuery field used elsewhere, and it is filled in field by field. No
            ' reference to it is kept after the method returns.
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Store_Batch_HQ_Dtl_ID"
            qc.op = DataqueryOps.InQuery
            ' The caller's list is assigned as is, with no filtering of blank or non-numeric
            ' entries.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no argument; the value passed with the IsNull operator is fixed and never comes from
    ''' the caller.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull setter for the same column, differing only in the operator.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guard as the detail ID setter. For example "abc" stops at IsNumeric and "0" stops at
    ''' the zero test, so neither narrows the query and neither raises an error.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_Batch_HQ_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any numeric string passes, including zero and negatives, and it is forwarded unconverted
    ''' with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_Batch_HQ_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list is ignored; a list with a single entry still becomes an IN criterion rather
    ''' than an equality test.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_ID_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Store_Batch_HQ_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Parameterless null test on the batch ID column; no input checks are needed.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_ID_IsNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Parameterless not-null test on the batch ID column.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_HQ_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because zero is filtered out, a caller that defaults an unset item field to "0" gets no item
    ''' filter rather than a filter for item zero.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace-only text such as "   " is rejected by the trim test before IsNumeric is reached.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Entries are kept as strings even though the single-value setters for this column convert to
    ''' Decimal; nothing here converts or validates them.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the item column, added unconditionally on every call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the item column, added unconditionally on every call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Text setters reject only Nothing and whitespace-only input; there is no numeric or zero
    ''' test, so "0" is a valid name to match. The untrimmed value is forwarded, so " Milk" and
    ''' "Milk" are sent as different strings.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No trailing flag is passed, which is the only difference from the EqualsNoCase
            ' setter below.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True after the operator,
    ''' while plain Equals omits it. The value is handed over unchanged, with no wildcard characters
    ''' added here.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and trailing flag as Contains, with the StartsWith operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and trailing flag as Contains, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to the Equals setter except for the trailing True argument, which is what the
    ''' option codes below label as the no-case exact match.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Selects the match kind from a short code so that a single call site can offer every text
    ''' match. A code that matches no branch, such as "X", adds nothing and raises no error. A
    ''' QueryOption of Nothing compares equal to String.Empty in Visual Basic, so it behaves like an
    ''' empty code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Branches are tried top to bottom and the first match wins. Because the exact-match
            ' test already covers an empty code, the no-case branch is reached only through "ENC".
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                ' Reached for "E", for an empty code and for Nothing; this is the form without the
                ' trailing flag.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                ' Reached for "SW" only; the value goes out exactly as supplied.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                ' Reached for "EW" only.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                ' Reached only for "ENC", since an empty code has already been taken by the
                ' exact-match branch.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the single-value text setters, the entries are not checked, so an empty string inside
    ''' the list is passed along as one of the IN values.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the name column; no value from the caller is involved.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the name column.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same blank-only guard as the other text columns; the department text is sent as given,
    ''' surrounding spaces included.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Partial match with the trailing True flag. A value such as "eli" is passed unchanged, and
    ''' any pattern building is left to the query object.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix form of the department match, guarded like the other text setters.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix form of the department match, guarded like the other text setters.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact department match carrying the trailing True flag that separates it from the plain
    ''' Equals setter.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other combined text setters. For instance "SW" with "Bak"
    ''' becomes a StartsWith criterion, "EW" becomes EndsWith, and a blank value adds nothing
    ''' whatever the code.
    ''' </summary>
    Public Sub SetWhere_Dept_Name(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The first branch that matches decides; codes are not trimmed, so " C" with a leading
            ' space matches none of them.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Dept_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty list becomes an IN criterion on the department column; entries are not trimmed
    ''' or checked.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Dept_Name"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the department column.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_IsNull()
        m_DataQuery.AddCriteria("Dept_Name", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the department column.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Follows the numeric pattern: IsNumeric guards both conversions and zero counts as no filter.
    ''' "7.0" passes and is converted to the Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The GreaterThan form keeps zero, so "0" here sets up the condition catalog ID greater than
    ''' 0, which the Equals setter cannot express.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list goes through as strings; the numeric guards of the single-value setters do not
    ''' apply to its entries.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Store_Catalog_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the catalog column, using the Decimal type name like the other setters for this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the catalog column.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' PLU values are handled as text, so leading zeros survive: "0042" is sent as "0042", whereas
    ''' a Decimal column would have converted it to 42.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring search on the PLU text with the trailing True flag; a digit fragment such as "42"
    ''' is passed as text.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the PLU text.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the PLU text, which lets a caller match on the last digits of a code.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact PLU match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven PLU match; an unknown code or a blank value leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Evaluated first, so "C" wins even though later branches would not match it anyway.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List form for PLU codes; entries keep their leading zeros because nothing converts them.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "PLU_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the PLU column.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the PLU column.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the modified UPC text; only Nothing and whitespace-only input are refused.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the modified UPC text, with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the modified UPC text.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the modified UPC text.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag, the "ENC" form of the combined setter.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch table as the other text columns; the value check happens once, before any code
    ''' is looked at, so an invalid value makes the code irrelevant.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A "C" code adds the Contains form; each branch adds at most one criterion per call.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Modified_UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list for the modified UPC column; the list reference itself is stored on the criterion.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Modified_UPC_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the modified UPC column.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("Modified_UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the modified UPC column.
    ''' </summary>
    Public Sub SetWhere_Modified_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("Modified_UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' UPC values are text here, so a code such as "012345678905" keeps its leading zero.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the UPC text with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the UPC text.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the UPC text.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact UPC match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven UPC match; an empty code gives the plain exact match and "ENC" the flagged one.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are checked in the fixed order C, E or empty, SW, EW, ENC.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list for the UPC column; duplicate entries are not removed here.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "UPC_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the UPC column.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the UPC column.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Status codes are matched as text exactly as supplied; a blank status adds no criterion
    ''' rather than matching rows with an empty status.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the status code.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the status code.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the status code.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact status match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven status match; for example "E" with "A" gives a plain exact match on "A".
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Only one criterion is added per call, from the first code that matches.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over status codes, the usual way to select several statuses at once; an empty list
    ''' selects no extra filter.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Batch_Dtl_Status_CD"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the status column.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the status column.
    ''' </summary>
    Public Sub SetWhere_Batch_Dtl_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Batch_Dtl_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the log text; long text is forwarded unchanged.
    ''' </summary>
    Public Sub SetWhere_Log_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring search in the log text with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Log_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the log text.
    ''' </summary>
    Public Sub SetWhere_Log_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the log text.
    ''' </summary>
    Public Sub SetWhere_Log_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact log match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Log_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven log match with the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Log_TX(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "C" is checked before anything else.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over log text values; each entry must equal a whole log value, not part of one.
    ''' </summary>
    Public Sub SetWhere_Log_TX_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Log_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the log column.
    ''' </summary>
    Public Sub SetWhere_Log_TX_IsNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the log column.
    ''' </summary>
    Public Sub SetWhere_Log_TX_IsNotNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Date equality needs IsDate to succeed, otherwise nothing is added. CDate parses by the
    ''' current culture, so the same text can name different days under different regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' The full DateTime, time included, is sent with no truncation; the DateTrunc setter
            ' is the whole-day alternative.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Shorthand that always passes True for the truncation flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Needs a non-blank StartValue; an EndValue alone is never enough. Two valid dates give a
    ''' Between criterion, a valid start with an unusable end gives an equality on the start, and an
    ''' invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Check for Date type
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing, so a missing end drops into the Else branch
            ' instead of failing. For example a valid start with "n/a" as the end yields the
            ' single-date equality below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Built through NewQueryCriteria rather than AddCriteria because Between needs
                ' both a value and an Endvalue.
                Dim qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                ' Start and end are used in the order given; nothing here swaps them when the
                ' start is later than the end.
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                ' The operator is set after both bounds are in place; no DataType is assigned in
                ' this branch.
                qc.op = DataqueryOps.Between
                ' Typically, this field is a DateTime,  and query against the date (the time portion is zeroed out.)
                qc.TruncDate = TruncDateField
            Else
                ' If only one parameter is supplied revert to EQ  query
                If IsDate(StartValue) Then
                    ' Only the start date is used; the unusable end value is dropped silently.
                    Dim qc = m_DataQuery.NewQueryCriteria()
                    qc.colname = "Creat_DT"
                    qc.value = CDate(StartValue)
                    qc.op = DataqueryOps._Equals
                    ' Typically, this field is a DateTime,  and query against the date (the time portion is zeroed out.)
                    qc.TruncDate = TruncDateField
                    ' DataType is set only in this single-date branch.
                    qc.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches one calendar day whatever time the input carries, because TruncDate is forced True;
    ''' the Range methods expose the same flag as a parameter.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' The same single-date shape as the fallback branch of the range setter, with
            ' truncation fixed on.
            Dim qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than text, so there is no parsing or guard. Nothing passed from
    ''' Visual Basic arrives as DateTime.MinValue and still produces a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Combined with the GreaterThan setter, this bounds the column on both sides with strict
    ''' comparisons and no truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on the creation date column, using the DateTime type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the creation date column.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the creating user text; only Nothing and blank input are refused.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the creating user text.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the creating user text.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the creating user text.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag on the creating user text.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the creating user text; a value of "   " is refused before any code is
    ''' examined.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The first matching code decides the operator.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over creating user values; the entries are taken as given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the creating user column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the creating user column.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same guard as the creation date equality: blank or unparsable text adds nothing, and the
    ''' parsed value keeps its time of day.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form; truncation is always requested.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Mirrors the creation date range: a valid start and end make a Between criterion, a valid
    ''' start alone makes an equality, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Check for Date type
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both strings must parse; an end that does not parse turns the call into a
            ' single-date match rather than an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                ' The end bound is stored separately from the start; their order is not checked.
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                ' Typically, this field is a DateTime,  and query against the date (the time portion is zeroed out.)
                qc.TruncDate = TruncDateField
            Else
                ' If only one parameter is supplied revert to EQ  query
                If IsDate(StartValue) Then
                    ' Fallback to a single date when the end is missing or unusable.
                    Dim qc = m_DataQuery.NewQueryCriteria()
                    qc.colname = "Mod_DT"
                    qc.value = CDate(StartValue)
                    qc.op = DataqueryOps._Equals
                    ' Typically, this field is a DateTime,  and query against the date (the time portion is zeroed out.)
                    qc.TruncDate = TruncDateField
                    ' Only this branch sets DataType; the Between branch leaves it untouched.
                    qc.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Whole-day match on the modification date, regardless of the input's time portion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim qc = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation: any DateTime, including MinValue, becomes a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict upper bound on the modification date with no truncation of the time portion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on the modification date column.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the modification date column.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the modifying user text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the modifying user text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the modifying user text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the modifying user text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag on the modifying user text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the modifying user text, with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Checked first; later codes are reached only when this one fails.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over modifying user values.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the modifying user column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the modifying user column.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The column is handled as text, so a value such as "Y" is matched as a string, and a blank
    ''' value adds no filter instead of matching blanks.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on this flag text; with one-character values it behaves much like equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on this flag text.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on this flag text.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on this flag text; "E" and "ENC" differ only in the trailing flag passed
    ''' on.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First branch of the shared code table.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over flag values, for example a list holding "Y" and "N".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on this flag column; the only way here to select rows where it is unset.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on this flag column.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the transmission flag text; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the transmission flag text.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the transmission flag text.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the transmission flag text.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag on the transmission flag text.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the transmission flag, with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The code is compared as given; surrounding spaces make it match nothing.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Successfully_Transmitted_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over transmission flag values.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Successfully_Transmitted_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the transmission flag column.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_IsNull()
        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the transmission flag column.
    ''' </summary>
    Public Sub SetWhere_Successfully_Transmitted_YN_IsNotNull()
        m_DataQuery.AddCriteria("Successfully_Transmitted_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on this editable flag; like the other flag columns it is plain text.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on this editable flag.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on this editable flag.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on this editable flag.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on this editable flag.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same branch order as every other combined setter in this class.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("AllFields_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over this editable flag.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "AllFields_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on this editable flag column.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("AllFields_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on this editable flag column.
    ''' </summary>
    Public Sub SetWhere_AllFields_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("AllFields_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the cost editing flag text.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the cost editing flag.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the cost editing flag.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the cost editing flag.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the cost editing flag; a blank value ends the call before the code is
    ''' checked.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Costs_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the cost editing flag.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Costs_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the cost editing flag column.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("Costs_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the cost editing flag column.
    ''' </summary>
    Public Sub SetWhere_Costs_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("Costs_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the ingredients editing flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the ingredients editing flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the ingredients editing flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the ingredients editing flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the ingredients editing flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Ingredients_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the ingredients editing flag.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Ingredients_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the ingredients editing flag column.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the ingredients editing flag column.
    ''' </summary>
    Public Sub SetWhere_Ingredients_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the item name editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the item name editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the item name editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the item name editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the item name editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("ItemName_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the item name editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "ItemName_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the item name editing flag column.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("ItemName_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the item name editing flag column.
    ''' </summary>
    Public Sub SetWhere_ItemName_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("ItemName_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the price editing flag.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the price editing flag.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the price editing flag.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the price editing flag.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the price editing flag.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Prices_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the price editing flag.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Prices_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the price editing flag column.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("Prices_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the price editing flag column.
    ''' </summary>
    Public Sub SetWhere_Prices_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prices_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the margin editing flag; it is text, unlike the numeric margin column further
    ''' down.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the margin editing flag.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the margin editing flag.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the margin editing flag.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the margin editing flag.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("TargetMargin_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the margin editing flag.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "TargetMargin_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the margin editing flag column.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the margin editing flag column.
    ''' </summary>
    Public Sub SetWhere_TargetMargin_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("TargetMargin_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the item numbers editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the item numbers editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the item numbers editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the item numbers editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the item numbers editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the item numbers editing flag.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "ItemNumbers_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the item numbers editing flag column.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the item numbers editing flag column.
    ''' </summary>
    Public Sub SetWhere_ItemNumbers_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("ItemNumbers_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the scale options editing flag.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the scale options editing flag.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the scale options editing flag.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the scale options editing flag.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the scale options editing flag.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the scale options editing flag.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "ScaleOptions_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the scale options editing flag column.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the scale options editing flag column.
    ''' </summary>
    Public Sub SetWhere_ScaleOptions_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("ScaleOptions_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the units editing flag.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the units editing flag.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the units editing flag.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the units editing flag.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the units editing flag.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Units_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the units editing flag.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Units_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the units editing flag column.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("Units_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the units editing flag column.
    ''' </summary>
    Public Sub SetWhere_Units_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("Units_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the vendor part number editing flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the vendor part number editing flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the vendor part number editing flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the vendor part number editing flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the vendor part number editing flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over the vendor part number editing flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "VendorPartNo_Editable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the vendor part number editing flag column.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the vendor part number editing flag column.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Editable_YN_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo_Editable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Fractional input passes: "12.5" is converted to the Decimal 12.5. A margin of exactly zero
    ''' cannot be matched here, because "0" and "0.0" both fail the zero test.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here, so the GreaterThan form with zero sets up the condition margin above
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list entries are not parsed, so "12.5" and "12.50" stay distinct strings.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Target_Margin_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the margin column, using the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the margin column.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Exact match on the batch type code text; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Substring match on the batch type code.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the batch type code.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the batch type code.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the batch type code, with the shared code table.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD(ByVal value As String, ByVal QueryOption As String)
        ' Using a supplied Query Option instead of a specific method
        ' Valid Options E = Exact Match, ENC = Exact match no case
        ' C = Contains, SW - Starts with, EW - Ends with
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' First code tested.
            If QueryOption = "C" Then  ' Contains
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then    ' Exctact match
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then   ' Starts With
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then   'Ends with
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   'Exact match no case
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN list over batch type codes, for selecting several types in one criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Ref_HQ_Store_Batch_Type_CD"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the batch type code column.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the batch type code column.
    ''' </summary>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Negative amounts such as "-3.50" pass because only exactly zero is excluded; they are
    ''' converted to the Decimal -3.5.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero test here, so "0" sets up the condition amount above zero and "-1" one that admits
    ''' zero amounts.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list over amount strings; no numeric parsing is applied to the entries.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Amnt_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the amount column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the amount column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same guard as the item ID setter: "0" adds nothing, so rows without a parent cannot be found
    ''' through this method.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any numeric string is accepted, including "0", and forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list over parent item IDs, kept as strings.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count() > 0 Then
            Dim qc = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Parent_Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the parent item column, the way to select rows with no parent value.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on the parent item column, the way to select only rows that have a parent
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


End Class
