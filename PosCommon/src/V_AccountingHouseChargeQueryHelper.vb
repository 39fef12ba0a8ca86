Option Explicit On
Option Strict On

Imports GalriVik


''' <summary>
''' Query helper for the house-charge accounting view. Each public method adds at most one criterion
''' on one column of the query built by BaseQueryHelper. Blank, non-numeric or non-date input is
''' dropped without an error, so a filter the caller expected can be missing. Column names are
''' string literals that must match the view exactly, and every method for a column repeats its
''' literal.
''' </summary>
Public Class V_AccountingHouseChargeQueryHelper
    Inherits BaseQueryHelper

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Accounting_Item_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Accounting_Item_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_Debit_Accounting_Item_ID_Equals(ByVal value As String)

        ' Blank, non-numeric and numerically zero values ("0", "0.00", "-0") all add nothing, so
        ' an ID of zero cannot be searched for through this method. The trim only tests blankness.
        ' IsNumeric, CDbl and CDec see the untrimmed string and follow the current culture's
        ' number format.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' The string is converted to Decimal before it is handed over. For example, " 42 "
            ' becomes 42.
            m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Accounting_Item_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Accounting_Item_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_Debit_Accounting_Item_ID_GreaterThan(ByVal value As String)

        ' Zero and negative numbers pass this check, so GreaterThan("0") adds a criterion even
        ' though the Equals form ignores "0".
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' Unlike the Equals form, the caller's string goes in unconverted, tagged with the
            ' type name "Decimal".
            m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries are not trimmed, checked for numbers,
        ' converted or de-duplicated here, so "1", " 1" and "x" all go through as strings.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Debit_Accounting_Item_ID"
            DQ.op = DataqueryOps.InQuery
            ' Zero entries are kept. This is the route for matching an ID of 0, which the Equals
            ' form refuses.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Accounting_Item_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Accounting_Item_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNull()
        ' Always adds a criterion. The type name is still supplied even though there is no value
        ' to compare.
        m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Accounting_Item_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Accounting_Item_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNotNull()
        ' Always adds a criterion. It is the complement of the IsNull form above.
        m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Amnt_NR Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Amnt_NR_Equals("1")
    ''' </example>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)

        ' Zero is skipped here, so an amount of exactly 0 cannot be found through Equals. Use the
        ' IN list form for that. Fractions survive: "0.001" is non-zero and passes.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' Example: "12.50" is converted to 12.5 as a Decimal. Equality is therefore numeric,
            ' and "12.5" and "12.50" select the same rows.
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Amnt_NR GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Amnt_NR_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)

        ' Negative amounts and zero pass this check. GreaterThan("0") therefore keeps only
        ' positive amounts.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The amount is passed as the caller's string, not as the Decimal the Equals form
            ' builds.
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))


        ' Amounts in the list stay strings exactly as given. "12.50" and "12.5" are not normalised
        ' to one another here.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Amnt_NR"
            DQ.op = DataqueryOps.InQuery
            ' A "0" entry is kept, which lets a caller find zero amounts that the Equals form
            ' skips.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Amnt_NR is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Amnt_NR_IsNull()
    '''</example>
    Public Sub SetWhere_Amnt_NR_IsNull()
        ' Always adds a criterion, since there is nothing to validate.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Amnt_NR is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Amnt_NR_IsNotNull()
    '''</example>
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_Batch_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_Batch_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)

        ' A batch ID of zero, a blank value or a non-number adds nothing. IsNumeric sees the
        ' untrimmed string and uses the current culture.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' Converted with CDec before being added. A value such as "7.0" is therefore treated
            ' as the number 7.
            m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_Batch_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_Batch_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, so GreaterThan("0") restricts the query while Equals("0") would
        ' not.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The batch value goes in as the original string.
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))


        ' Empty or Nothing adds nothing. Entries are used as given, without numeric checks or
        ' trimming.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Accounting_Batch_ID"
            DQ.op = DataqueryOps.InQuery
            ' Duplicates and blank entries in the list are not filtered out here.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Accounting_Batch_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Accounting_Batch_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Accounting_Batch_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Accounting_Batch_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Imported_YN Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Imported_YN_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        ' Whitespace-only input counts as blank and adds nothing. A non-blank value is passed
        ' untrimmed, so " Y" and "Y" are different searches. The column is text, despite its name.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' No trailing True is passed, which is what separates this from
            ' SetWhere_Imported_YN_EqualsNoCase.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Imported_YN Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Imported_YN_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is the argument the EqualsNoCase doc links to case-insensitive
            ' matching. Every pattern form in this class passes it.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Imported_YN StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Imported_YN_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Imported_YN EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Imported_YN_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Imported_YN Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Imported_YN_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Identical to SetWhere_Imported_YN_Equals apart from the trailing True.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Imported_YN column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Imported_YN("Value", "C")
    ''' </example>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)

        ' A blank value adds nothing whatever option is given.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Option codes are compared case-sensitively, so "c" or "sw" match no branch. An
            ' unrecognised code adds nothing and raises no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Reached for "E", for an empty option, and for Nothing, since VB's = treats
                ' Nothing as equal to an empty string. This is the Equals without the trailing
                ' True.
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                ' The case-insensitive equality, the same call SetWhere_Imported_YN_EqualsNoCase
                ' makes.
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Imported_YN_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Values are matched as given, untrimmed, with blank
        ' entries kept.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Imported_YN"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Imported_YN is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Imported_YN_IsNull()
    '''</example>
    Public Sub SetWhere_Imported_YN_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Imported_YN is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Imported_YN_IsNotNull()
    '''</example>
    Public Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_TX_Equals(ByVal value As String)
        ' Whitespace-only input is treated as blank. Otherwise the value is passed with its
        ' surrounding spaces intact.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True, like the other pattern searches in this class.
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_Debit_Item_TX_Equals.
            m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Debit_Item_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the exact upper-case codes are recognised. Anything else, such as "e" or "NC",
            ' silently adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option also lands here and gives the Equals without the
                ' trailing True.
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Debit_Item_TX_IN_List(ByVal values As List(Of String))


        ' Empty or Nothing adds nothing. List entries are not trimmed or de-duplicated here.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Debit_Item_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Item_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Item_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Debit_Item_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Debit_Item_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Item_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Item_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Debit_Item_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Item_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_Name_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_Name_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_Name_TX_Equals(ByVal value As String)
        ' A blank value adds nothing. A non-blank value is used untrimmed, so trailing spaces take
        ' part in the comparison.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_Name_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_Name_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' A fragment such as "bolt" passed here is matched anywhere in the column, with the
            ' trailing True.
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_Name_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_Name_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_Name_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_Name_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_Name_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_Name_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Debit_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This is SetWhere_Debit_Item_Name_TX_Equals plus the trailing True.
            m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Item_Name_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Item_Name_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Debit_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' The blank check runs before the option is read, so a blank value with any option adds
        ' nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Options are matched case-sensitively, and codes not listed add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Empty and Nothing options fall here, giving the Equals without the trailing
                ' True.
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Debit_Item_Name_TX_IN_List(ByVal values As List(Of String))


        ' Names in the list must match as given. No trimming or case folding is done here.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Debit_Item_Name_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Item_Name_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Item_Name_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Debit_Item_Name_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Debit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Item_Name_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Item_Name_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Debit_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Accounting_Dept_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Accounting_Dept_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)

        ' A department ID of zero, a blank or a non-number adds nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' Converted to Decimal before it is handed over.
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Debit_Accounting_Dept_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Debit_Accounting_Dept_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)

        ' Zero and negatives are accepted here, unlike in the Equals form.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The department ID string is passed unconverted.
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries are used as given.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Debit_Accounting_Dept_ID"
            DQ.op = DataqueryOps.InQuery
            ' Zero entries are kept.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Accounting_Dept_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Accounting_Dept_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Debit_Accounting_Dept_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_List_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_List_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Accounting_List_TX_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing. Other input is passed untrimmed.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_List_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_List_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Accounting_List_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Uses the trailing True like every other Contains in this class.
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_List_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_List_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Accounting_List_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_List_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_List_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Accounting_List_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_List_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_List_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Accounting_List_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is the only difference from SetWhere_Accounting_List_TX_Equals.
            m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Accounting_List_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Accounting_List_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Accounting_List_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' An unknown or lower-case option code adds no criterion and no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option is handled as "E".
                m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Accounting_List_TX_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries go through unchanged.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Accounting_List_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Accounting_List_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Accounting_List_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Accounting_List_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Accounting_List_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Accounting_List_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Accounting_List_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Accounting_List_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_List_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Bill_To_Name_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Bill_To_Name_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Bill_To_Name_TX_Equals(ByVal value As String)
        ' A blank bill-to name adds nothing. A padded value keeps its padding in the comparison.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Bill_To_Name_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Bill_To_Name_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Bill_To_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True, the usual way to search a name fragment.
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Bill_To_Name_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Bill_To_Name_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Bill_To_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Bill_To_Name_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Bill_To_Name_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Bill_To_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Bill_To_Name_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Bill_To_Name_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Bill_To_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same call as SetWhere_Bill_To_Name_TX_Equals plus the trailing True.
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Bill_To_Name_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Bill_To_Name_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Bill_To_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Codes are case-sensitive. "C", "E", "SW", "EW" and "ENC" are the only ones that add
            ' anything.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option also takes this Equals branch.
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Bill_To_Name_TX_IN_List(ByVal values As List(Of String))


        ' Names are compared as given. A list of differently cased spellings needs each spelling
        ' listed.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Bill_To_Name_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Bill_To_Name_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Bill_To_Name_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Bill_To_Name_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Bill_To_Name_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Bill_To_Name_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Bill_To_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Address_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Address_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' Whitespace-only input is skipped. Otherwise the address string is used untrimmed.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Address_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Address_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' With the trailing True, so a street fragment is matched the same way as the other
            ' Contains searches here.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Address_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Address_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Address_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Address_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Address_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Address_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from SetWhere_Address_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Address_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Address_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' An option outside the five codes, in any case, leaves the query unchanged.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Reached for "E", an empty option, or Nothing.
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Addresses are not normalised here.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Address_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Address_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Address_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Address_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Address_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Address_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' City_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_City_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        ' Blank input adds nothing. Non-blank input keeps any surrounding spaces.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' City_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_City_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains on the city text, with the trailing True.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' City_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_City_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' City_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_City_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' City_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_City_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The case-insensitive counterpart of SetWhere_City_TX_Equals, differing only by the
            ' trailing True.
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' City_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_City_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Option codes must be exact upper-case. Others silently add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option ends up in this Equals branch.
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))


        ' City names in the list are used exactly as given.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "City_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''City_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_City_TX_IsNull()
    '''</example>
    Public Sub SetWhere_City_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''City_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_City_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' State_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_State_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        ' State is a text column. A blank value adds nothing, and a padded one is compared with
        ' its padding.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' State_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_State_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True. On short codes a fragment can match more states
            ' than intended.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' State_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_State_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' State_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_State_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' State_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_State_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same as SetWhere_State_TX_Equals except for the trailing True.
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' State_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_State_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unrecognised option codes add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option is handled as "E" here.
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Each entry must match the stored state text as
        ' given.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "State_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''State_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_State_TX_IsNull()
    '''</example>
    Public Sub SetWhere_State_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''State_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_State_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Zip_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Zip_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        ' The postal code is handled as a string, so leading zeros are significant and "02134"
        ' differs from "2134". A blank value adds nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Zip_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Zip_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Zip_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Zip_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' StartsWith on a text postal code allows prefix searches such as the first three
            ' characters.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Zip_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Zip_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Zip_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Zip_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Adds the trailing True to what SetWhere_Zip_TX_Equals does.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Zip_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Zip_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Option codes are case-sensitive. Any other code adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Empty and Nothing options take this branch.
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))


        ' Codes in the list stay strings, so their leading zeros and any hyphens must match the
        ' stored form.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Zip_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Zip_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Zip_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Zip_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Zip_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Zip_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Country_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Country_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        ' A blank country adds nothing. Other values are passed untrimmed.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Country_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Country_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Country_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Country_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Country_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Country_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Country_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Country_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is the only difference from SetWhere_Country_TX_Equals.
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Country_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Country_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' An unrecognised or lower-case code leaves the query as it was.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Covers "E", an empty option and Nothing.
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries are not trimmed.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Country_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Country_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Country_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Country_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Country_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Country_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Name_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Name_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only input is skipped. Otherwise Name_TX is compared against the untrimmed
        ' value.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Name_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Name_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True, for partial name searches.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Name_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Name_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Name_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Name_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Name_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Name_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same as SetWhere_Name_TX_Equals plus the trailing True.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Name_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Name_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Codes must be one of the five exact upper-case strings to have any effect.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Empty or Nothing options give this Equals without the trailing True.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))


        ' Names in the list are matched as supplied.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Name_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Name_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Name_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Name_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Name_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Name_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_To_Name_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_To_Name_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Ship_To_Name_TX_Equals(ByVal value As String)
        ' A blank ship-to name adds nothing. Surrounding spaces in a non-blank value are kept.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_To_Name_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_To_Name_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Ship_To_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True.
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_To_Name_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_To_Name_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Ship_To_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_To_Name_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_To_Name_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Ship_To_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_To_Name_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_To_Name_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Ship_To_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The case-insensitive form, which adds the trailing True to
            ' SetWhere_Ship_To_Name_TX_Equals.
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_To_Name_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_To_Name_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Ship_To_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Lower-case or unknown codes add no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Reached for "E", an empty option, or Nothing.
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Ship_To_Name_TX_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Values are used unchanged.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Ship_To_Name_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Ship_To_Name_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Ship_To_Name_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Ship_To_Name_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Ship_To_Name_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Ship_To_Name_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Ship_To_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipAddress Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipAddress_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipAddress_Equals(ByVal value As String)
        ' Blank input adds nothing. Other input is used untrimmed against ShipAddress.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipAddress Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipAddress_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipAddress_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True for address fragments.
            m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipAddress StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipAddress_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipAddress_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipAddress EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipAddress_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipAddress_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipAddress Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipAddress_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipAddress_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same as SetWhere_ShipAddress_Equals with the trailing True added.
            m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipAddress column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipAddress("Value", "C")
    ''' </example>
    Public Sub SetWhere_ShipAddress(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the exact codes "C", "E", "SW", "EW" and "ENC" do anything.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option also arrives here.
                m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ShipAddress", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_ShipAddress_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Addresses are not normalised.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "ShipAddress"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipAddress is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipAddress_IsNull()
    '''</example>
    Public Sub SetWhere_ShipAddress_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("ShipAddress", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipAddress is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipAddress_IsNotNull()
    '''</example>
    Public Sub SetWhere_ShipAddress_IsNotNull()
        m_DataQuery.AddCriteria("ShipAddress", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCity Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCity_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCity_Equals(ByVal value As String)
        ' Whitespace-only input is ignored. A non-blank city is compared untrimmed.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCity Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCity_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCity_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True.
            m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCity StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCity_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCity_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCity EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCity_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCity_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCity Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCity_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCity_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Adds the trailing True to the SetWhere_ShipCity_Equals call.
            m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCity column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCity("Value", "C")
    ''' </example>
    Public Sub SetWhere_ShipCity(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown or lower-case codes leave the query unchanged.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Handles "E", an empty option and Nothing.
                m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ShipCity", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_ShipCity_IN_List(ByVal values As List(Of String))


        ' Entries are used as given, with blank entries kept.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "ShipCity"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipCity is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipCity_IsNull()
    '''</example>
    Public Sub SetWhere_ShipCity_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("ShipCity", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipCity is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipCity_IsNotNull()
    '''</example>
    Public Sub SetWhere_ShipCity_IsNotNull()
        m_DataQuery.AddCriteria("ShipCity", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipState Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipState_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipState_Equals(ByVal value As String)
        ' A blank value adds nothing. Otherwise ShipState is compared with the untrimmed text.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipState Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipState_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipState_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True. Short state codes can match more rows than
            ' intended.
            m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipState StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipState_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipState_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipState EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipState_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipState_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipState Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipState_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipState_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same as SetWhere_ShipState_Equals except for the trailing True.
            m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipState column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipState("Value", "C")
    ''' </example>
    Public Sub SetWhere_ShipState(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Option codes are case-sensitive, and unlisted ones add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option takes this branch.
                m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ShipState", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_ShipState_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Each entry must match the stored text exactly as
        ' given.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "ShipState"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipState is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipState_IsNull()
    '''</example>
    Public Sub SetWhere_ShipState_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("ShipState", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipState is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipState_IsNotNull()
    '''</example>
    Public Sub SetWhere_ShipState_IsNotNull()
        m_DataQuery.AddCriteria("ShipState", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipZipCode Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipZipCode_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipZipCode_Equals(ByVal value As String)
        ' ShipZipCode is text, so leading zeros and any hyphen count in the match. A blank value
        ' adds nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipZipCode Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipZipCode_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipZipCode_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipZipCode StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipZipCode_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipZipCode_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' StartsWith allows prefix searches on the text postal code.
            m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipZipCode EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipZipCode_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipZipCode_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipZipCode Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipZipCode_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipZipCode_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is the only difference from SetWhere_ShipZipCode_Equals.
            m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipZipCode column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipZipCode("Value", "C")
    ''' </example>
    Public Sub SetWhere_ShipZipCode(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unrecognised codes add no criterion and raise no error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Reached for "E", an empty option, or Nothing.
                m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ShipZipCode", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_ShipZipCode_IN_List(ByVal values As List(Of String))


        ' Postal codes in the list stay strings, so "02134" and "2134" are different entries.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "ShipZipCode"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipZipCode is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipZipCode_IsNull()
    '''</example>
    Public Sub SetWhere_ShipZipCode_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("ShipZipCode", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipZipCode is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipZipCode_IsNotNull()
    '''</example>
    Public Sub SetWhere_ShipZipCode_IsNotNull()
        m_DataQuery.AddCriteria("ShipZipCode", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCountry Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCountry_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCountry_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing. Other input is used untrimmed.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCountry Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCountry_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCountry_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True.
            m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCountry StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCountry_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCountry_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCountry EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCountry_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCountry_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCountry Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCountry_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_ShipCountry_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same as SetWhere_ShipCountry_Equals plus the trailing True.
            m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' ShipCountry column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_ShipCountry("Value", "C")
    ''' </example>
    Public Sub SetWhere_ShipCountry(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Lower-case or unknown codes add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option ends up here.
                m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ShipCountry", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_ShipCountry_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries go through unchanged.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "ShipCountry"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipCountry is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipCountry_IsNull()
    '''</example>
    Public Sub SetWhere_ShipCountry_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("ShipCountry", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''ShipCountry is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_ShipCountry_IsNotNull()
    '''</example>
    Public Sub SetWhere_ShipCountry_IsNotNull()
        m_DataQuery.AddCriteria("ShipCountry", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)

        ' Customer IDs of zero, blanks and non-numbers add nothing. A zero customer ID can only be
        ' matched through the IN list form.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' The value is converted with CDec, so "0042" becomes 42 and matches numerically.
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)

        ' Zero and negatives are accepted here, unlike in the Equals form.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The customer ID string is passed without conversion.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries are not checked for being numeric or
        ' trimmed here.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Cust_ID"
            DQ.op = DataqueryOps.InQuery
            ' A "0" entry is kept, unlike with SetWhere_Cust_ID_Equals.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Cust_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Cust_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Cust_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Cust_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Cust_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_Accounting_Link_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_Accounting_Link_ID_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_Equals(ByVal value As String)
        ' Despite the ID suffix this column is text, so there is no numeric check and "7" and
        ' "007" are different values. A blank value adds nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Passed as a string. No CDec conversion happens here as it does for the Decimal ID
            ' columns.
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_Accounting_Link_ID Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_Accounting_Link_ID_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Pattern searches work on this ID because it is stored as text.
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_Accounting_Link_ID StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_Accounting_Link_ID_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_Accounting_Link_ID EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_Accounting_Link_ID_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_Accounting_Link_ID Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_Accounting_Link_ID_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is the only difference from
            ' SetWhere_Cust_Accounting_Link_ID_Equals.
            m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_Accounting_Link_ID column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_Accounting_Link_ID("Value", "C")
    ''' </example>
    Public Sub SetWhere_Cust_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Option codes are case-sensitive, and anything else adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option is handled as "E".
                m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. IDs in the list are compared as text, exactly as
        ' given.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Cust_Accounting_Link_ID"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Cust_Accounting_Link_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Cust_Accounting_Link_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Cust_Accounting_Link_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Cust_Accounting_Link_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Cust_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Terms_Accounting_Link_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Terms_Accounting_Link_ID_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_Equals(ByVal value As String)
        ' Text column despite the ID suffix. Leading zeros and case count, and a blank value adds
        ' nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' No numeric check or conversion, unlike the Decimal ID columns in this class.
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Terms_Accounting_Link_ID Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Terms_Accounting_Link_ID_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True, possible here because the column is text.
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Terms_Accounting_Link_ID StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Terms_Accounting_Link_ID_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Terms_Accounting_Link_ID EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Terms_Accounting_Link_ID_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Terms_Accounting_Link_ID Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Terms_Accounting_Link_ID_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same call as SetWhere_Terms_Accounting_Link_ID_Equals plus the trailing True.
            m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Terms_Accounting_Link_ID column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Terms_Accounting_Link_ID("Value", "C")
    ''' </example>
    Public Sub SetWhere_Terms_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the five exact upper-case codes add a criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Also reached for an empty or Nothing option.
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_IN_List(ByVal values As List(Of String))


        ' Entries in the list are used as given, untrimmed.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Terms_Accounting_Link_ID"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Terms_Accounting_Link_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Terms_Accounting_Link_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Terms_Accounting_Link_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Terms_Accounting_Link_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Terms_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Terms_Accounting_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_PO_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_PO_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_PO_TX_Equals(ByVal value As String)
        ' A blank purchase order value adds nothing. A padded one keeps its padding in the
        ' comparison.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_PO_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_PO_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_PO_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True, for partial purchase order numbers.
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_PO_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_PO_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_PO_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_PO_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_PO_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_PO_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_PO_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_PO_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Cust_PO_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from SetWhere_Cust_PO_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Cust_PO_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Cust_PO_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Cust_PO_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' An unknown or lower-case option adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option takes this branch.
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Cust_PO_TX_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Purchase order strings are matched exactly as
        ' given.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Cust_PO_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Cust_PO_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Cust_PO_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Cust_PO_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Cust_PO_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Cust_PO_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Cust_PO_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_DT Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_DT_Equals("1/1/1999")
    ''' </example>
    Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)
        ' IsDate and CDate follow the current culture, so "1/2/1999" can be read as either
        ' day-first or month-first depending on the machine's settings. The trim only decides
        ' blankness. The untrimmed string is what gets parsed.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsDate(value) Then
            ' No TruncDate flag is set on this path. SetWhere_Ship_DT_DateTrunc is the form that
            ' sets it to True.
            m_DataQuery.AddCriteria("Ship_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_DT exists within a Date Range.
    ''' </summary>
    ''' <param name="StartValue">The start of the date range.</param>
    ''' <param name="EndValue">The end of the date range.</param>
    ''' <remarks>If the values are not valid date, then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_DT_Range("1/1/1999","1/31/1999")
    ''' </example>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, so callers that leave out the flag get the truncating
        ' comparison.
        SetWhere_Ship_DT_Range(StartValue, EndValue, True)

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_DT exists within a Date Range.
    ''' </summary>
    ''' <param name="StartValue">The start of the date range.</param>
    ''' <param name="EndValue">The end of the date range.</param>
    ''' <param name="TruncDateField">Enables or Disables DateTrunc on the Datafield.</param>
    ''' <remarks>If the values are not valid date, then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' Disables Datetrunc on the specified datafield.
    ''' MyBase.SetWhere_Ship_DT_Range("1/1/1999","1/31/1999", false)
    ''' </example>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only the start value is tested for Nothing or blank. A blank start adds nothing even
        ' when the end is a valid date, so this method cannot build an open "up to" range.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then

            ' Both ends must parse as dates under the current culture to get a BetWeen criterion.
            ' IsDate returns False for Nothing, so a missing end falls through to the single-date
            ' branch below. The two dates are not compared, so a start later than the end is
            ' passed on as given.
            If Microsoft.VisualBasic.IsDate(StartValue) AndAlso Microsoft.VisualBasic.IsDate(EndValue) Then
                Dim DQ As DataQueryCriteria
                DQ = m_DataQuery.NewQueryCriteria()
                DQ.colname = "Ship_DT"
                ' Example: ("1/1/1999", "1/31/1999") gives Ship_DT between those two dates.
                ' Whether the ends are truncated follows TruncDateField.
                DQ.value = CDate(StartValue)
                DQ.Endvalue = CDate(EndValue)
                DQ.op = DataqueryOps.BetWeen
                ' The two-argument overload always passes True here.
                DQ.TruncDate = TruncDateField


            ElseIf Microsoft.VisualBasic.IsDate(StartValue) Then
                ' Reached when the start is a date and the end is not, such as ("3/5/1999", "") or
                ' ("3/5/1999", "n/a"). The range then becomes Ship_DT equal to the start date
                ' rather than being rejected.
                Dim DQ As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                DQ.colname = "Ship_DT"
                DQ.value = CDate(StartValue)
                DQ.op = DataqueryOps._Equals
                ' This uses the same truncation flag the range would have used. With the default
                ' True, it behaves like SetWhere_Ship_DT_DateTrunc for the start date.
                DQ.TruncDate = TruncDateField
                DQ.DataType = "DateTime"


            End If
        End If

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition, truncating
    ''' the dateparts of the datafield to match the non truncated date portion.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_DT_DateTrunc("1/1/1999")
    ''' </example>
    Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
        ' A blank or unparseable date adds nothing and raises no error.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsDate(value) Then
            Dim DQ As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            DQ.colname = "Ship_DT"
            DQ.value = CDate(value)
            DQ.op = DataqueryOps._Equals
            ' This flag is the only thing that sets this form apart from SetWhere_Ship_DT_Equals.
            DQ.TruncDate = True
            DQ.DataType = "DateTime"

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_DT GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_DT_GreaterThan(#1/1/1999#)
    ''' </example>
    Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As Date)

        ' Takes a Date rather than a string, so there is no parsing or validation. A Date left at
        ' its default (midnight, January 1 of year 1) still adds a criterion.
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_DT LessThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_DT_LessThan(#1/1/1999#)
    ''' </example>
    Public Sub SetWhere_Ship_DT_LessThan(ByVal value As Date)

        ' Like the GreaterThan form, this always adds a criterion. Pairing the two gives a bound
        ' pair without the truncation the Range method sets by default.
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_DT is NULL.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_DT_IsNull()
    ''' </example>
    Public Sub SetWhere_Ship_DT_IsNull()

        ' Takes no input, so it always adds a criterion.
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Ship_DT is NOT NULL.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Ship_DT_IsNotNull()
    ''' </example>
    Public Sub SetWhere_Ship_DT_IsNotNull()
        ' Always adds a criterion. It is the complement of SetWhere_Ship_DT_IsNull.
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)

        ' An invoice ID of zero, a blank or a non-number adds nothing. Use
        ' SetWhere_Invoice_ID_IN_List to match zero.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' Converted to Decimal first, so "100.0" and "100" select the same invoice.
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)

        ' Zero and negative values pass, so GreaterThan("0") does restrict the query.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The invoice ID string is handed over as given.
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries are not validated or converted here.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Invoice_ID"
            DQ.op = DataqueryOps.InQuery
            ' Zero entries stay in the list.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Invoice_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Invoice_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Invoice_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Invoice_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Invoice_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Note_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Note_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Note_TX_Equals(ByVal value As String)
        ' Whitespace-only notes are skipped. Otherwise the note text is compared untrimmed.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Note_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Note_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Note_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True, the usual way to search free-text notes.
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Note_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Note_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Note_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Note_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Note_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Note_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Note_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Note_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_Note_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Adds the trailing True to the SetWhere_Note_TX_Equals call.
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Note_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Note_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_Note_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Codes are case-sensitive, and unlisted ones add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' Reached for "E", an empty option, or Nothing.
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Note_TX_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Note values must match exactly as given.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Note_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Note_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Note_TX_IsNull()
    '''</example>
    Public Sub SetWhere_Note_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Note_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Note_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_Note_TX_IsNotNull()
        m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_DT Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_DT_Equals("1/1/1999")
    ''' </example>
    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        ' Parsing follows the current culture, and the untrimmed string is what CDate sees. A
        ' blank or non-date value adds nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsDate(value) Then
            ' No TruncDate flag is set here. SetWhere_Invoice_DT_DateTrunc is the variant that
            ' sets it.
            m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_DT exists within a Date Range.
    ''' </summary>
    ''' <param name="StartValue">The start of the date range.</param>
    ''' <param name="EndValue">The end of the date range.</param>
    ''' <remarks>If the values are not valid date, then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_DT_Range("1/1/1999","1/31/1999")
    ''' </example>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_DT exists within a Date Range.
    ''' </summary>
    ''' <param name="StartValue">The start of the date range.</param>
    ''' <param name="EndValue">The end of the date range.</param>
    ''' <param name="TruncDateField">Enables or Disables DateTrunc on the Datafield.</param>
    ''' <remarks>If the values are not valid date, then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' Disables Datetrunc on the specified datafield.
    ''' MyBase.SetWhere_Invoice_DT_Range("1/1/1999","1/31/1999", false)
    ''' </example>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' As with Ship_DT, a blank start drops the whole range even when the end is valid.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then

            ' Both ends must be dates under the current culture. Nothing or a non-date end sends
            ' the call to the single-date branch. Start and end are not ordered here.
            If Microsoft.VisualBasic.IsDate(StartValue) AndAlso Microsoft.VisualBasic.IsDate(EndValue) Then
                Dim DQ As DataQueryCriteria
                DQ = m_DataQuery.NewQueryCriteria()
                DQ.colname = "Invoice_DT"
                DQ.value = CDate(StartValue)
                ' Example: ("1/1/1999", "1/31/1999") gives Invoice_DT between those dates,
                ' truncated or not according to TruncDateField.
                DQ.Endvalue = CDate(EndValue)
                DQ.op = DataqueryOps.BetWeen
                DQ.TruncDate = TruncDateField


            ElseIf Microsoft.VisualBasic.IsDate(StartValue) Then
                ' A valid start with a missing or bad end collapses to Invoice_DT equal to the
                ' start date. For example, ("6/30/1999", "") matches that single day.
                Dim DQ As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                DQ.colname = "Invoice_DT"
                DQ.value = CDate(StartValue)
                DQ.op = DataqueryOps._Equals
                ' Carries the caller's truncation flag, which is True through the two-argument
                ' overload.
                DQ.TruncDate = TruncDateField
                DQ.DataType = "DateTime"


            End If
        End If

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition, truncating
    ''' the dateparts of the datafield to match the non truncated date portion.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_DT_DateTrunc("1/1/1999")
    ''' </example>
    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)
        ' Invalid or blank input is ignored silently.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsDate(value) Then
            Dim DQ As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            DQ.colname = "Invoice_DT"
            DQ.value = CDate(value)
            DQ.op = DataqueryOps._Equals
            ' This is the only difference from SetWhere_Invoice_DT_Equals.
            DQ.TruncDate = True
            DQ.DataType = "DateTime"

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_DT GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_DT_GreaterThan(#1/1/1999#)
    ''' </example>
    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As Date)

        ' No validation, because the argument is already a Date. The default Date value still adds
        ' a criterion.
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_DT LessThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_DT_LessThan(#1/1/1999#)
    ''' </example>
    Public Sub SetWhere_Invoice_DT_LessThan(ByVal value As Date)

        ' Always adds a criterion, whatever Date is passed.
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_DT is NULL.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_DT_IsNull()
    ''' </example>
    Public Sub SetWhere_Invoice_DT_IsNull()

        ' Takes no input and always adds a criterion.
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Invoice_DT is NOT NULL.
    ''' </summary>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_Invoice_DT_IsNotNull()
    ''' </example>
    Public Sub SetWhere_Invoice_DT_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' InvoiceNo_TX Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_InvoiceNo_TX_Equals("CompanyUser")
    ''' </example>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        ' InvoiceNo_TX is text, separate from the Decimal Invoice_ID, so leading zeros and letters
        ' count. A blank value adds nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' InvoiceNo_TX Contains value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_InvoiceNo_TX_Contains("CompanyUser")
    ''' </example>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains with the trailing True, possible because the invoice number is text.
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' InvoiceNo_TX StartsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_InvoiceNo_TX_StartsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' InvoiceNo_TX EndsWith value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_InvoiceNo_TX_EndsWith("CompanyUser")
    ''' </example>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' InvoiceNo_TX Equals value.
    ''' (For String Columns Only)- Does a Case In-sensitive Equal on the Column.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_InvoiceNo_TX_EqualsNoCase("CompanyUser")
    ''' </example>
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same as SetWhere_InvoiceNo_TX_Equals plus the trailing True.
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' InvoiceNo_TX column is given a criteria based on "Option".
    ''' Option: ("E" for Equals, "C" for Contains, "SW" for StartsWith, "EW" for Ends With, "ENC" for Case Insensitive Equals.) 
    ''' </summary>
    ''' <param name="value">The value to test aginst.</param>
    ''' <param name="QueryOption">The Option to execute.</param>
    ''' <remarks></remarks>
    ''' <example>
    ''' MyBase.SetWhere_InvoiceNo_TX("Value", "C")
    ''' </example>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the exact codes "C", "E", "SW", "EW" and "ENC" do anything.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or
        QueryOption = String.Empty Then
                ' An empty or Nothing option is handled as "E".
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or
        QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))


        ' Invoice numbers in the list are compared as text, untrimmed.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "InvoiceNo_TX"
            DQ.op = DataqueryOps.InQuery
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''InvoiceNo_TX is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_InvoiceNo_TX_IsNull()
    '''</example>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''InvoiceNo_TX is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_InvoiceNo_TX_IsNotNull()
    '''</example>
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' LinkTo_Vendor_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_LinkTo_Vendor_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_LinkTo_Vendor_ID_Equals(ByVal value As String)

        ' Zero, blank or non-numeric vendor IDs add nothing. A zero vendor link can only be
        ' matched through the IN list form.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' Converted with CDec before being added.
            m_DataQuery.AddCriteria("LinkTo_Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' LinkTo_Vendor_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_LinkTo_Vendor_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_LinkTo_Vendor_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike in the Equals form.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The vendor ID string goes in unconverted.
            m_DataQuery.AddCriteria("LinkTo_Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_LinkTo_Vendor_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries are not checked for being numeric.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "LinkTo_Vendor_ID"
            DQ.op = DataqueryOps.InQuery
            ' A "0" entry is kept.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''LinkTo_Vendor_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_LinkTo_Vendor_ID_IsNull()
    '''</example>
    Public Sub SetWhere_LinkTo_Vendor_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''LinkTo_Vendor_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_LinkTo_Vendor_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_LinkTo_Vendor_ID_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Store_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Store_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        ' A store ID of zero, a blank or a non-number adds nothing, so store 0 cannot be selected
        ' through this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' Converted to Decimal, so "03" matches store 3.
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' Store_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_Store_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        ' Zero and negative values pass this check.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The store ID string is passed as given.
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Store IDs in the list are not validated here.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "Store_ID"
            DQ.op = DataqueryOps.InQuery
            ' Zero entries are kept, unlike with the Equals form.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Store_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Store_ID_IsNull()
    '''</example>
    Public Sub SetWhere_Store_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''Store_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_Store_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_Store_ID_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' House_Charge_Pymt_ID Equals value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing, Empty, or 0 then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_House_Charge_Pymt_ID_Equals("1")
    ''' </example>
    Public Sub SetWhere_House_Charge_Pymt_ID_Equals(ByVal value As String)

        ' A payment ID of zero, a blank or a non-number adds nothing. IsNumeric and CDec read the
        ' untrimmed string using the current culture.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) AndAlso (CDbl(value) <> 0.0) Then
            ' Converted with CDec before it is handed over.
            m_DataQuery.AddCriteria("House_Charge_Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Adds a Where Clause to restrict the result set with the following condition:
    ''' House_Charge_Pymt_ID GreaterThan value.
    ''' </summary>
    ''' <param name="value">The value to use when placing the criteria within the dataquery.</param>
    ''' <remarks>If the value is Nothing or Empty then no criteria will be applied to the dataquery.</remarks>
    ''' <example>
    ''' MyBase.SetWhere_House_Charge_Pymt_ID_GreaterThan("1")
    ''' </example>
    Public Sub SetWhere_House_Charge_Pymt_ID_GreaterThan(ByVal value As String)

        ' Zero and negatives pass this check, so GreaterThan("0") restricts the query.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso Microsoft.VisualBasic.IsNumeric(value) Then
            ' The payment ID string is passed without conversion.
            m_DataQuery.AddCriteria("House_Charge_Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    '''----------------------------------------------------------------------
    ''' <summary>
    ''' Creates and adds a List of Criteria that adds a series of WHERE Claus.
    ''' </summary>
    ''' <param name="values">The List<string> containing a list of values.</param>
    ''' <remarks>If the list is empty or Nothing then no criteria will be added.</remarks>
    ''' <example>
    ''' Dim Prodlist as New List(of string)
    ''' Prodlist.add("Water")
    ''' Prodlist.add("Dogfood")
    ''' MyBase.SetWhere_ProdName_IN_List(Prodlist)
    ''' </example>
    Public Sub SetWhere_House_Charge_Pymt_ID_IN_List(ByVal values As List(Of String))


        ' A Nothing or empty list adds nothing. Entries go through unchecked.
        If (Not values Is Nothing) AndAlso values.Count > 0 Then
            Dim DQ As DataQueryCriteria
            DQ = MyBase.DataQuery.NewQueryCriteria()
            DQ.colname = "House_Charge_Pymt_ID"
            DQ.op = DataqueryOps.InQuery
            ' A "0" entry is kept, which the Equals form would not allow.
            DQ.StaticInValues = values

        End If


    End Sub


    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''House_Charge_Pymt_ID is NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_House_Charge_Pymt_ID_IsNull()
    '''</example>
    Public Sub SetWhere_House_Charge_Pymt_ID_IsNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("House_Charge_Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '''<summary>
    '''Adds a Where Clause to restrict the result set with the following condition:
    '''House_Charge_Pymt_ID is NOT NULL.
    '''</summary>
    '''<remarks></remarks>
    '''<example>
    '''MyBase.SetWhere_House_Charge_Pymt_ID_IsNotNull()
    '''</example>
    Public Sub SetWhere_House_Charge_Pymt_ID_IsNotNull()
        ' Always adds a criterion.
        m_DataQuery.AddCriteria("House_Charge_Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
