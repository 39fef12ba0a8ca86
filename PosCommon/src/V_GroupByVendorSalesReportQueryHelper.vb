' Turns filter values supplied by a caller into query criteria for a grouped vendor sales view,
' with one public Sub per column and comparison. Every method works on the m_DataQuery object
' inherited from BaseQueryHelper, so that object must exist before any call. Text inputs are
' screened first. Blank strings, non-numeric strings for numeric columns and unparsable strings
' for Sale_DT make the call do nothing, so raw form fields can be passed without pre-checking.
' Accepted values go to m_DataQuery.AddCriteria with a column name, a type name of String, Decimal
' or DateTime, and a DataqueryOps operator. List, range and truncated-date filters instead fill a
' DataQueryCriteria object returned by a NewQueryCriteria call.
Imports GalriVik

Public Class V_GroupByVendorSalesReportQueryHelper
    Inherits BaseQueryHelper
#Region " Helper Methods "
    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Item_ID
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Item_ID</param>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Rejects Nothing, blank or whitespace-only text, non-numeric text and anything that
        ' converts to zero, so "0", "0.00" or "-0" adds no Item_ID filter at all. For "12.5",
        ' IsNumeric is True, CDbl gives 12.5, which is not zero, and the call goes ahead. AndAlso
        ' short-circuits, so CDbl never runs on text that IsNumeric has already refused.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The filter carries the converted Decimal, not the original string. Text that
            ' IsNumeric accepts but that lies beyond the Decimal range, such as "1e30", passes the
            ' zero test and then makes CDec raise an OverflowException out of this call.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Has no zero test, unlike the Equals form, so "0" does produce a greater-than filter on
    ''' Item_ID. The value is forwarded as the original string with the type name Decimal rather
    ''' than being converted here.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Fills a new DataQueryCriteria from DataQuery.NewQueryCriteria with the column, the InQuery
    ''' operator and the caller's list. An empty list creates nothing. A list of Nothing fails on
    ''' the Count check, so callers must pass an instance. The entries are not checked for being
    ''' numeric, even though Item_ID is treated as Decimal elsewhere in this class.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no guard, so every call reaches AddCriteria. Calling it twice
    ''' forwards two identical criteria, because nothing in this class looks at what was added
    ''' before.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors the IsNull call with the IsNotNull operator. If both are called for the same column,
    ''' both criteria are passed on, because nothing here checks for conflicting filters.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for SKU_TX
    ''' </summary>
    ''' <param name="value">Value to be checked and set for SKU_TX</param>
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        ' Text columns need only a non-blank check. Trim is used for the test alone and the
        ' untrimmed string is forwarded, so " A12 " is compared with its spaces, while "   " is
        ' skipped because it trims to empty.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same screening as the Equals form. The differences are the Contains operator and
    ''' the trailing True argument, which the plain Equals call omits.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same shape as Contains but with the StartsWith operator. The value is passed unchanged, so
    ''' any characters the query layer treats specially are not escaped by this method.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith counterpart, also passing the trailing True. An empty or whitespace-only suffix is
    ''' dropped rather than matching every row.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_SKU_TX_Equals. The trailing True is the only
    ''' thing that separates the two calls.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for SKU_TX</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value makes the call do nothing, whatever the option. The option is compared
        ' with =, so under the default Option Compare Binary "c" or " C" matches no branch and
        ' nothing is added. A QueryOption of Nothing compares equal to String.Empty in Visual
        ' Basic, so it takes the Equals branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' String.Empty and Nothing are caught here first. That means the String.Empty test on
            ' the ENC branch further down can never be the one that matches, and an empty option
            ' gives plain Equals without the trailing True.
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            ' Each branch returns as soon as it has forwarded its criterion, so one call adds at
            ' most one SKU_TX filter.
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only the literal "ENC" can reach this branch, because an empty option already
            ' returned through the Equals branch above.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entries go in as strings, as in every list filter here. An empty list is skipped, and
    ''' Nothing fails on Count.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SKU_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' There is no value to screen, so this call always forwards an IsNull criterion for SKU_TX,
    ''' with the type name String.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_SKU_TX_IsNotNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Qty
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Qty</param>
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        ' Uses the same numeric screen as Item_ID. For "3", CDbl gives 3 and the Decimal 3 is
        ' forwarded. For "0", no Qty filter is added, so "equals zero" cannot be expressed through
        ' this method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Because nothing is converted here, "-2" forwards the text "-2" with the type name Decimal.
    ''' Zero and negative thresholds are both accepted.
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion for Qty from the list as given. Duplicate entries are kept as
    ''' they are and nothing filters them.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Qty"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Forwards an IsNull criterion for Qty with no preconditions other than m_DataQuery being set.
    ''' </summary>
    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for ExtPrice
    ''' </summary>
    ''' <param name="value">Value to be checked and set for ExtPrice</param>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        ' For "19.99", IsNumeric is True, CDbl gives 19.99 and CDec forwards 19.99D. Any text that
        ' converts to zero, including "0.00", leaves ExtPrice unfiltered.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards the caller's text untouched, so "19.990" and "19.99" reach AddCriteria as different
    ''' strings. Whatever conversion follows happens outside this class.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same list handling as the other columns. The strings are assigned to StaticInValues without
    ''' any numeric check or conversion.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "ExtPrice"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an IsNull test on ExtPrice. Together with the IsNotNull form, these are the only
    ''' ExtPrice filters that need no argument.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Dept_ID
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Dept_ID</param>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' The zero test excludes department 0, so a caller cannot ask for Dept_ID equal to 0
        ' through this method. Passing "0" leaves departments unfiltered instead.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Only IsNumeric guards this call, so "5" forwards a greater-than-5 criterion on Dept_ID as
    ''' the string "5".
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Fills a criterion for Dept_ID with InQuery and the list. The Count test means the list must
    ''' be non-Nothing; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Dept_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Category_ID
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Category_ID</param>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' For "7", the checks pass in order (not Nothing, not blank, numeric, not zero) and the
        ' Decimal 7 goes to AddCriteria. Text such as "seven" stops at IsNumeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero test here, so "0" yields a filter on Category_ID greater than zero rather than being
    ''' dropped.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion from the list without validating its entries, so non-numeric
    ''' text in the list reaches the criterion unchanged.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Forwards an IsNull test on Category_ID with the Decimal type name, unconditionally.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Sub_Category_ID
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Sub_Category_ID</param>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' Uses the same screening as the other numeric Equals filters. A sub-category ID of "0" or
        ' blank text adds nothing, and "1e30" would overflow in CDec after passing the checks.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards the text as given with the GreaterThan operator. Leading or trailing spaces that
    ''' IsNumeric tolerates stay in the forwarded string.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Creates the InQuery criterion for Sub_Category_ID. Nothing happens for an empty list, and a
    ''' list of Nothing fails on Count.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Sub_Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Account_TX
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Account_TX</param>
    Public Sub SetWhere_Account_TX_Equals(ByVal value As String)
        ' Forwards Account_TX text for an exact match without the trailing True. The value is not
        ' trimmed, so matching depends on the caller's exact spacing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The Contains operator with the trailing True. A single character such as "4" is accepted,
    ''' because only blankness is checked.
    ''' </summary>
    Public Sub SetWhere_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same _Equals operator as the Equals form, plus the trailing True; that flag is the only
    ''' difference in what reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Account_TX</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Account_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value must be non-blank before any option is examined. For example, value "88" with
        ' option "SW" goes to the StartsWith branch and returns there, and value "88" with option
        ' "X" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' An option of "E", String.Empty or Nothing lands here. This is the default path when
            ' a caller leaves the option unset.
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Reachable with "ENC" only, because the String.Empty case has already returned
            ' through the Equals branch.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same list pattern as the other columns, applied to Account_TX with InQuery.
    ''' </summary>
    Public Sub SetWhere_Account_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Account_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and forwards an IsNull criterion on Account_TX with the type name String.
    ''' </summary>
    Public Sub SetWhere_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Account_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Dept
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Dept</param>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' Filters the Dept text column by exact match. This is separate from Dept_ID; a caller can
        ' set both, and both criteria are forwarded.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes _Equals with the trailing True. The value is not lower-cased or trimmed here,
    ''' whatever the flag means downstream.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Dept</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches on the option code for Dept. A blank value ends the call before the option is
        ' read, so an invalid option with a blank value is not noticed either.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' An empty option falls here, giving an exact match without the trailing True.
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Creates an InQuery criterion for Dept with the caller's list. An empty list is ignored
    ''' rather than producing a filter that matches nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Dept"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Category
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Category</param>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        ' Exact match on Category text. Whitespace-only input is treated like Nothing and adds no
        ' filter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as the Equals form with the trailing True added.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Category</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        ' For value "Shoes" and option "C", the Contains branch forwards "Shoes" with the trailing
        ' True and returns. With option "ENC" the first four tests fail and the last branch
        ' forwards _Equals with True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            ' Only "ENC" reaches this branch; an empty option never does, because the branch above
            ' returned first.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion for Category from the list as given.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Category"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for SubCategory
    ''' </summary>
    ''' <param name="value">Value to be checked and set for SubCategory</param>
    Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
        ' Exact match on SubCategory text, forwarded without trimming.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes the _Equals operator with the trailing True for SubCategory.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for SubCategory</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_SubCategory(ByVal value As String, ByVal QueryOption As String)
        ' Screens the value first and then tries the codes in order C, E, SW, EW, ENC. The first
        ' match forwards one criterion and returns, and an unknown code forwards none.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same InQuery pattern for SubCategory. The Count check runs before anything else, so the list
    ''' must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SubCategory"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Forwards an IsNull criterion on SubCategory unconditionally. Repeated calls forward repeated
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IsNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_SubCategory_IsNotNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Store_ID
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Store_ID</param>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Store 0 cannot be selected this way, because the zero test drops it. "12" becomes the
        ' Decimal 12 for an equality on Store_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A greater-than filter on Store_ID with the original string and no zero test, so "0" is kept.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion for Store_ID. The list entries are left as strings, even though
    ''' other Store_ID filters use Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Store_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for mfgname
    ''' </summary>
    ''' <param name="value">Value to be checked and set for mfgname</param>
    Public Sub SetWhere_mfgname_Equals(ByVal value As String)
        ' Exact match on mfgname. This text column is independent of the numeric Mfg_ID filters
        ' further down.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_mfgname_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_mfgname_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_mfgname_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The _Equals operator with the trailing True, so it differs from the plain Equals form only
    ''' by that argument.
    ''' </summary>
    Public Sub SetWhere_mfgname_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for mfgname</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_mfgname(ByVal value As String, ByVal QueryOption As String)
        ' Same option dispatch as the other text columns. A QueryOption such as "e" in lower case
        ' matches no branch under Option Compare Binary, and the call then adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("mfgname", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criterion for mfgname from the caller's list; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_mfgname_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "mfgname"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_mfgname_IsNull()
        m_DataQuery.AddCriteria("mfgname", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_mfgname_IsNotNull()
        m_DataQuery.AddCriteria("mfgname", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Style_TX
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Style_TX</param>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        ' Exact match on Style_TX with the untrimmed value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Style_TX</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        ' Dispatches Style_TX by option code. Nothing and String.Empty both select Equals, and
        ' each matched branch returns after its single forward.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the list criterion for Style_TX with the InQuery operator.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Style_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Size_TX
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Size_TX</param>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        ' Exact match on Size_TX. Text such as "10" is kept as a string here, even though it looks
        ' numeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Size_TX</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        ' Size_TX option dispatch. For value "M" and option "EW", the EndsWith branch forwards "M"
        ' with the trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criterion for Size_TX from the list; no entry is trimmed or checked.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Size_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Name_TX
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Name_TX</param>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Exact match on Name_TX. Embedded or surrounding spaces are preserved exactly as the
        ' caller sent them.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Name_TX</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Name_TX dispatch. With option "C", a partial name such as "cap" goes to Contains with
        ' the trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion for Name_TX. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Mfg_ID
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Mfg_ID</param>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        ' For "42", the Decimal 42 goes to an equality on Mfg_ID. "0" or "" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A greater-than filter on Mfg_ID, forwarded as the original text after only IsNumeric has
    ''' been checked.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Fills an InQuery criterion for Mfg_ID from the caller's list of strings.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Mfg_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid datetime and then set criteria for Sale_DT
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Sale_DT</param>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        ' Text must be non-blank and accepted by IsDate. IsDate and CDate both parse with the
        ' current culture, so the same text can be accepted or refused depending on the machine's
        ' regional settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' Forwarded through AddCriteria without setting TruncDate. That differs from
            ' SetWhere_Sale_DT_DateTrunc, which sets TruncDate to True on its criterion.
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload forwards TruncDateField as True. Callers who need TruncDate False
    ''' must use the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds either a Between criterion or a single-date equality on Sale_DT, filling a
    ''' DataQueryCriteria from m_DataQuery.NewQueryCriteria instead of calling AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for blankness. A blank start drops the whole filter, even
        ' when EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate returns False for Nothing and for blank text, so a missing EndValue sends the
            ' call to the single-date branch instead of raising an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both bounds are converted with CDate and stored as given. If the start is later
                ' than the end, nothing here swaps them.
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Sale_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                ' TruncDate comes from the caller's flag, so the two-argument overload makes it
                ' True.
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Sale_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                ' This branch also sets DataType to "DateTime", as AddCriteria receives for the
                ' other Sale_DT filters.
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the same result as the range method's single-date branch with TruncDateField True. It
    ''' fills a criterion from m_DataQuery.NewQueryCriteria with _Equals, TruncDate True and
    ''' DataType DateTime.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "Sale_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            ' TruncDate is fixed to True here, which is the only thing separating this method from
            ' SetWhere_Sale_DT_Equals apart from how the criterion is created.
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no screening. Date is a value type, so even the
    ''' default Date value produces a criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict LessThan on Sale_DT, with no guard and no TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Forwards an IsNull test on Sale_DT with the type name DateTime and String.Empty as the
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for vendorname
    ''' </summary>
    ''' <param name="value">Value to be checked and set for vendorname</param>
    Public Sub SetWhere_vendorname_Equals(ByVal value As String)
        ' Exact match on vendorname, the text column that sits beside the numeric vendorid.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_vendorname_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_vendorname_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_vendorname_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with the trailing True for vendorname; otherwise identical to the Equals form.
    ''' </summary>
    Public Sub SetWhere_vendorname_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for vendorname</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_vendorname(ByVal value As String, ByVal QueryOption As String)
        ' vendorname dispatch. A blank vendor name adds nothing, whatever the code. "SW" with
        ' "Acme" would forward a StartsWith criterion with the trailing True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("vendorname", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criterion for vendorname from the list; each entry is kept exactly as supplied.
    ''' </summary>
    Public Sub SetWhere_vendorname_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "vendorname"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_vendorname_IsNull()
        m_DataQuery.AddCriteria("vendorname", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_vendorname_IsNotNull()
        m_DataQuery.AddCriteria("vendorname", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for VendorPartNo
    ''' </summary>
    ''' <param name="value">Value to be checked and set for VendorPartNo</param>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        ' Exact match on VendorPartNo. Part numbers are handled as text, so leading zeros in
        ' "00123" are kept.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for VendorPartNo</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)
        ' VendorPartNo dispatch. A QueryOption of Nothing behaves like "E" and forwards a plain
        ' equality.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion for VendorPartNo; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "VendorPartNo"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for vendorid
    ''' </summary>
    ''' <param name="value">Value to be checked and set for vendorid</param>
    Public Sub SetWhere_vendorid_Equals(ByVal value As String)
        ' Numeric equality on vendorid. "15" becomes the Decimal 15, and "0" is dropped by the
        ' zero test.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("vendorid", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A greater-than filter on vendorid, forwarded as the text that passed IsNumeric.
    ''' </summary>
    Public Sub SetWhere_vendorid_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("vendorid", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Fills an InQuery criterion for vendorid without converting the list entries.
    ''' </summary>
    Public Sub SetWhere_vendorid_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "vendorid"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_vendorid_IsNull()
        m_DataQuery.AddCriteria("vendorid", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_vendorid_IsNotNull()
        m_DataQuery.AddCriteria("vendorid", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for defaultyn
    ''' </summary>
    ''' <param name="value">Value to be checked and set for defaultyn</param>
    Public Sub SetWhere_defaultyn_Equals(ByVal value As String)
        ' Exact match on defaultyn. Any non-blank text is accepted; nothing restricts it to
        ' particular letters.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_defaultyn_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_defaultyn_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_defaultyn_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_defaultyn_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for defaultyn</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_defaultyn(ByVal value As String, ByVal QueryOption As String)
        ' defaultyn dispatch. Partial operators such as Contains are offered here just as for the
        ' longer text columns.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("defaultyn", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criterion for defaultyn from the caller's list.
    ''' </summary>
    Public Sub SetWhere_defaultyn_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "defaultyn"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_defaultyn_IsNull()
        m_DataQuery.AddCriteria("defaultyn", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_defaultyn_IsNotNull()
        m_DataQuery.AddCriteria("defaultyn", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for exclude_from_report_yn
    ''' </summary>
    ''' <param name="value">Value to be checked and set for exclude_from_report_yn</param>
    Public Sub SetWhere_exclude_from_report_yn_Equals(ByVal value As String)
        ' Exact match on exclude_from_report_yn. Any non-blank string is forwarded as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_exclude_from_report_yn_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_exclude_from_report_yn_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_exclude_from_report_yn_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_exclude_from_report_yn_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for exclude_from_report_yn</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_exclude_from_report_yn(ByVal value As String, ByVal QueryOption As String)
        ' Dispatch for exclude_from_report_yn, using the same option codes and the same Equals
        ' default for an empty or Nothing option.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("exclude_from_report_yn", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion for exclude_from_report_yn; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_exclude_from_report_yn_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "exclude_from_report_yn"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_exclude_from_report_yn_IsNull()
        m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_exclude_from_report_yn_IsNotNull()
        m_DataQuery.AddCriteria("exclude_from_report_yn", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check if value is valid decimal and then set criteria for Item_Count_NR
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Item_Count_NR</param>
    Public Sub SetWhere_Item_Count_NR_Equals(ByVal value As String)
        ' Numeric equality on Item_Count_NR. A count of "0" cannot be matched this way, because
        ' the zero test skips it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_Count_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A greater-than filter on Item_Count_NR. "0" is allowed here and is forwarded as the string
    ''' "0".
    ''' </summary>
    Public Sub SetWhere_Item_Count_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_Count_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Fills an InQuery criterion for Item_Count_NR from the list of strings.
    ''' </summary>
    Public Sub SetWhere_Item_Count_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Item_Count_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_Count_NR_IsNull()
        m_DataQuery.AddCriteria("Item_Count_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_Count_NR_IsNotNull()
        m_DataQuery.AddCriteria("Item_Count_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Store_Number_TX
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Store_Number_TX</param>
    Public Sub SetWhere_Store_Number_TX_Equals(ByVal value As String)
        ' Exact match on Store_Number_TX, a text column separate from the numeric Store_ID. Values
        ' such as "007" are kept as text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Store_Number_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Number_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Number_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Store_Number_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Store_Number_TX</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Store_Number_TX(ByVal value As String, ByVal QueryOption As String)
        ' Store_Number_TX dispatch. An unrecognised option leaves the call with no effect and
        ' raises no error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' InQuery criterion for Store_Number_TX from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Store_Number_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_Number_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_Number_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Check Value for null and then set criteria for Modifiers_TX
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Modifiers_TX</param>
    Public Sub SetWhere_Modifiers_TX_Equals(ByVal value As String)
        ' Exact match on Modifiers_TX with the untrimmed value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Modifiers_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Modifiers_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Modifiers_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Modifiers_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Set where based upon QueryOption value
    ''' QueryOption     Description
    ''' C               Contains
    ''' E               Equals
    ''' SW              StartsWith
    ''' EW              EndsWith
    ''' ENC             EqualsNoCase
    ''' </summary>
    ''' <param name="value">Value to be checked and set for Modifiers_TX</param>
    ''' <param name="QueryOption">String that determines how where statement is set</param>
    Public Sub SetWhere_Modifiers_TX(ByVal value As String, ByVal QueryOption As String)
        ' Modifiers_TX dispatch, following the same order and defaults as every other text column
        ' in this class.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the InQuery criterion for Modifiers_TX; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Modifiers_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Forwards an IsNull criterion on Modifiers_TX unconditionally.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Forwards an IsNotNull criterion on Modifiers_TX unconditionally. Pairing it with the IsNull
    ''' call forwards both.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNotNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
End Class
