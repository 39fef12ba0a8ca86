' Builds WHERE criteria for queries over accounting entries, writing into the DataQuery that comes
' from BaseQueryHelper; no method runs a query. Each SetWhere method adds at most two criteria,
' either through AddCriteria or by filling in an object returned by NewQueryCriteria. Calls are
' joined in the order they are made, so a caller makes several calls in turn before the query is
' built. Most input arrives as strings and is checked first: blank, non-numeric or non-date text
' adds nothing, so an unfilled search field leaves that column unrestricted. Numeric columns share
' one set of variants (equals, greater than, IN list, null tests), date columns add ranges and day
' equality, and text columns add pattern matches and an option-code dispatcher.
Imports GalriVik

''' <summary>
''' Declares no fields, so all state lives in the inherited DataQuery. One instance therefore
''' collects the filters of one query, and each call adds to what earlier calls left.
''' </summary>
Public Class AccountingEntryQueryHelper
    Inherits BaseQueryHelper
#Region " Where Clauses "

    ''' <summary>
    ''' Does nothing beyond the implicit base constructor, so any DataQuery setup comes from
    ''' BaseQueryHelper.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Keeps entries whose batch is not one of the batches with Imported_YN = 'Y', and also entries
    ''' with no batch at all. It does this as one group: (Accounting_Batch_ID NOT IN (select
    ''' Accounting_Batch_ID from Accounting_Batch where Imported_YN = 'Y') OR Accounting_Batch_ID IS
    ''' NULL).
    ''' </summary>
    Public Sub SetWhere_BatchID_NotIN_ImportedBatch()
        Dim qc As DataQueryCriteria
        qc = Me.DataQuery.NewQueryCriteria
        'select ID from table where ID in ()
        qc.colname = "Accounting_Batch_ID"
        qc.op = DataqueryOps.NotInQuery
        ' The subquery text holds only the selected column and the table. Its filter is supplied
        ' separately through NameSubQueryCriteria on this same criterion.
        qc.NamedSubQuery = "Select Accounting_Batch_ID " &
                                                  "from Accounting_Batch"
        ' StartParen here and EndParen on the IS NULL criterion keep the OR inside one group.
        ' Dropping either paren lets the OR reach past this pair to other criteria on the
        ' query. A criterion's condition joins it to the next one, so OR_ here joins this test
        ' to the IS NULL test inside the parens.
        qc.StartParen = True
        qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        ' This criterion is made with New rather than NewQueryCriteria and is placed in the first
        ' criterion's subquery list. It therefore narrows the inner select to imported batches and
        ' is not a criterion of the outer query.
        Dim subqCriteria As New DataQueryCriteria
        subqCriteria.colname = "Imported_YN"
        subqCriteria.op = DataqueryOps._Equals
        subqCriteria.value = "Y"
        qc.NameSubQueryCriteria.add(subqCriteria)

        ' Reassigning qc starts the IS NULL criterion. The NOT IN criterion keeps its settings
        ' because they were made on the object that the first NewQueryCriteria call returned.
        qc = Me.DataQuery.NewQueryCriteria

        qc.colname = "Accounting_Batch_ID"
        qc.op = DataqueryOps.IsNull
        qc.EndParen = True
        ' The NOT IN test is joined to this one with OR_. With AND_ no row could match: a NULL
        ' batch makes NOT IN unknown, and a set batch makes IS NULL false. AND_ here joins the
        ' group to the criteria added after it.
        qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

    End Sub
    ''' <summary>
    ''' Matches an entry when the department is on either side, as (Debit_Accounting_Dept_ID = v OR
    ''' Credit_Accounting_Dept_ID = v), then joins the group to later criteria with AND. Unlike the
    ''' single-column Equals methods it has no zero check, so "0" still adds both tests. Nothing,
    ''' empty or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Or_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value) AndAlso IsNumeric(value) Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Debit_Accounting_Dept_ID"
            qc.op = DataqueryOps._Equals
            ' The value is assigned as the caller's string. The single-column Equals methods
            ' convert it with CDec first.
            qc.value = value
            ' StartParen on the debit test and EndParen on the credit test below wrap the pair, so
            ' the OR stays between these two columns.
            qc.StartParen = True
            qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Credit_Accounting_Dept_ID"
            qc.op = DataqueryOps._Equals
            qc.value = value
            qc.EndParen = True
            ' For "12" the fragment reads (Debit_Accounting_Dept_ID = 12 OR
            ' Credit_Accounting_Dept_ID = 12) AND whatever is added next.
            qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If
    End Sub


    ''' <summary>
    ''' This overload copies ids into a HashSet(Of Decimal?) so duplicates drop out before the
    ''' nullable overload builds the IN list; {3, 3, 8} becomes {3, 8}. Nothing or an empty sequence
    ''' gives an IS NULL test instead, so "no ids" means entries without a batch, not entries of
    ''' every batch.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_In(ByVal ids As IEnumerable(Of Decimal))
        ' On an IEnumerable, Count is the LINQ extension, which walks the sequence when it is not
        ' a collection. The loop below walks it again.
        If ids IsNot Nothing AndAlso ids.Count > 0 Then
            ' Decimal equality ignores scale, so 2 and 2.0 collapse into one entry here, and the
            ' text later made from it is that of the first one added.
            Dim l As New HashSet(Of Decimal?)
            For Each v In ids
                l.Add(v)
            Next

            SetWhere_Accounting_Batch_ID_In(l)
        Else
            SetWhere_Accounting_Batch_ID_IsNull()
        End If
    End Sub

    ''' <summary>
    ''' Skips Nothing entries and turns the rest into strings for StaticInValues, deduplicated by a
    ''' HashSet(Of String); {4, Nothing, 4, 9} yields the IN list "4", "9". Nothing or an empty
    ''' sequence falls back to IS NULL on Accounting_Batch_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_In(ByVal ids As IEnumerable(Of Decimal?))
        ' A sequence made only of Nothing entries passes this check, so for it the IN criterion
        ' below is added with an empty value list.
        If ids IsNot Nothing AndAlso ids.Count > 0 Then
            Dim l As New HashSet(Of String)
            For Each v In ids
                ' When this overload is called directly, duplicates are compared as text, so 2 and
                ' 2.0 stay as the two strings "2" and "2.0".
                If v.HasValue Then l.Add(v.Value.ToString)
            Next

            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Accounting_Batch_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = l.ToList
            ' AND joins this IN test to the next criterion.
            qc.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        Else
            SetWhere_Accounting_Batch_ID_IsNull()
        End If
    End Sub

    ''' <summary>
    ''' Integer overload of the Transfer_ID IN filter: it converts each number with ToString (42
    ''' becomes "42") and otherwise builds the same criterion as the List(Of String) overload
    ''' further down. An empty list adds nothing. The list must not be Nothing, because Count is
    ''' read without a check.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IN_List(ByVal values As List(Of Integer))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Transfer_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = (From v In values Select Text = v.ToString).ToList
        End If
    End Sub

    ''' <summary>
    ''' Shows the checks shared by every numeric Equals method below: Nothing, blank, non-numeric
    ''' and zero input add nothing. AndAlso stops at the first failing test, so CDbl runs only after
    ''' IsNumeric passes. "abc" stops at IsNumeric. "0.00" passes IsNumeric, but CDbl gives 0, so it
    ''' is dropped. "17" becomes the Decimal 17.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            ' CDec gives the criterion a Decimal value to go with the "Decimal" type string passed
            ' beside it.
            m_DataQuery.AddCriteria("Accounting_Entry_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals there is no zero check, so "0" adds Accounting_Entry_ID &gt; 0. The caller's
    ''' string is passed unchanged rather than converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Accounting_Entry_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds an IN test over the caller's strings as given, with no numeric check and no removal of
    ''' duplicates. An empty list adds nothing. The list must not be Nothing, since Count is read
    ''' directly.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Accounting_Entry_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value argument, because an IS NULL test has nothing to compare
    ''' against.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Entry_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Takes no input and adds its test on every call, unlike the value-driven methods, which skip
    ''' blank input.
    ''' </summary>
    Public Sub SetWhere_Accounting_Entry_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Entry_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same checks as the entry-ID Equals: "25" adds Debit_Accounting_Account_ID = 25,
    ''' while "0" or "  " adds nothing. A zero account ID therefore cannot be matched through this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any string that IsNumeric allows, including zero and negatives; "-1" reaches the
    ''' criterion as the text "-1".
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Debit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Debit_Accounting_Account_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Together with IsNotNull below, this is the only way to filter this column on presence rather
    ''' than on a value.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A fractional string is not rejected: "3.5" passes IsNumeric, CDbl gives a nonzero 3.5, and
    ''' CDec passes 3.5 to the criterion.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Debit_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Each string is used as the caller supplied it, so entries such as " 5" or "x" reach the IN
    ''' list unchanged.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Debit_Accounting_Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the same Nothing, blank, numeric and nonzero checks as the debit-side account
    ''' filter. Calling both the debit and credit versions adds two separate criteria, not the
    ''' either-side group that the department filter builds.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a strict greater-than test, so "100" keeps accounts above 100 but not 100 itself.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Credit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Credit_Accounting_Account_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds its test whenever it is called, even if a value filter on the same column was added
    ''' earlier.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank and zero input leave the column unrestricted rather than searching for an empty or
    ''' zero item.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Credit_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' No test is added for an empty list, so an empty selection does not exclude every row.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Credit_Accounting_Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Credit_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Amnt_NR goes through the ID checks too, so an exact match on an amount of zero cannot be
    ''' expressed here; "12.50" passes and becomes the Decimal 12.50.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' With "0" the criterion is Amnt_NR &gt; 0, which keeps positive amounts only. Negative input
    ''' such as "-5" is also accepted.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Amnt_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' This is the way to select rows with no amount, since Equals skips zero and blank input.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Both the IsNumeric test and the zero test must pass before CDec runs, so CDec only sees text
    ''' that already reads as a nonzero number.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Items are not checked as numbers before they go into the IN list.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Inventory_Receive_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Inventory_Receive_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds Vendor_Invoice_ID = value for a nonzero numeric string; "007" passes and becomes the
    ''' Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Vendor_Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Invoice_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Vendor_Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Invoice_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Vendor_Invoice_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Vendor_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Transfer_ID gets the same checks as the other numeric IDs; "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Transfer_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Transfer_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Transfer_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' String overload of the Transfer_ID IN filter; the Integer overload near the top converts its
    ''' numbers and builds the same criterion.
    ''' </summary>
    Public Sub SetWhere_Transfer_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Transfer_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Transfer_ID_IsNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Transfer_ID_IsNotNull()
        m_DataQuery.AddCriteria("Transfer_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input fails the Trim test before IsNumeric runs, so it adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Inventory_Adjust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Inventory_Adjust_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Inventory_Adjust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Inventory_Adjust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Inventory_Adjust_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Inventory_Adjust_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Adjust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Like the other numeric Equals methods, it treats zero as "no filter".
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Inventory_Count_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Inventory_Count_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Inventory_Count_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Inventory_Count_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Inventory_Count_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Inventory_Count_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Count_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The CDbl test and the CDec conversion read the same text, so a value that passes the zero
    ''' test is passed on as the matching Decimal.
    ''' </summary>
    Public Sub SetWhere_Mfg_Order_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Mfg_Order_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Order_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Mfg_Order_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Order_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Mfg_Order_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_Order_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Order_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Single-value counterpart of SetWhere_Accounting_Batch_ID_In. Here blank or zero input adds
    ''' nothing, whereas the In overloads turn empty input into an IS NULL test.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Unlike SetWhere_Accounting_Batch_ID_In, this keeps duplicates, leaves the join condition
    ''' unset and adds nothing when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Accounting_Batch_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Also serves as the fallback of both SetWhere_Accounting_Batch_ID_In overloads when they get
    ''' no usable input.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric text adds Reg_Bal_Summary_ID = value as a Decimal; anything else is ignored.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Summary_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Summary_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Summary_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Reg_Bal_Summary_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Summary_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Bal_Summary_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate guards CDate, so text that cannot be read as a date adds nothing instead of throwing.
    ''' TruncDate is not set here, unlike in SetWhere_Entry_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsDate(value))) Then

            m_DataQuery.AddCriteria("Entry_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Entry_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Chooses between BETWEEN and single-day equality from which inputs read as dates. A blank or
    ''' Nothing start adds nothing, whatever the end is. A valid start with a valid end gives
    ''' BETWEEN start and end. A valid start with an end that is blank, Nothing or not a date falls
    ''' back to equality on the start alone, because IsDate returns False for each of those.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' The bounds are passed in the order given; no swap is made when the end comes before
            ' the start.
            If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                Dim qc As DataQueryCriteria
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Entry_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.BETWEEN
                ' TruncDate follows the caller's flag, so through the two-argument overload it is
                ' True.
                qc.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim qc As DataQueryCriteria
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Entry_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Gives the same criterion as SetWhere_Entry_DT_Range called with a start and no end under the
    ''' default flag: Entry_DT equals the value, with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_DateTrunc(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsDate(value))) Then

            Dim qc As DataQueryCriteria
            qc = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Entry_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date directly, so no parsing or blank check applies. The bound is strict, so a
    ''' GreaterThan and a LessThan call together give a range that excludes both ends, unlike the
    ''' BETWEEN that the Range methods add.
    ''' </summary>
    Public Sub SetWhere_Entry_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Entry_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Entry_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Entry_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' The test has no date to compare, so String.Empty fills the value argument while the type
    ''' stays "DateTime".
    ''' </summary>
    Public Sub SetWhere_Entry_DT_IsNull()
        m_DataQuery.AddCriteria("Entry_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Entry_DT_IsNotNull()
        m_DataQuery.AddCriteria("Entry_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Single-column form. SetWhere_Debit_Or_Credit_Accounting_Dept_ID_Equals tests both sides and,
    ''' unlike this one, lets "0" through.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negatives, and passes the text unchanged.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Debit_Accounting_Dept_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Matches the credit side only. A department on the debit side of an entry is not found by
    ''' this call.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Duplicate strings in the list are passed on as they are.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Credit_Accounting_Dept_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Unreadable date text is skipped rather than raising an error from CDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsDate(value))) Then

            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same branch rules as SetWhere_Entry_DT_Range, on Creat_DT: BETWEEN when both
    ''' inputs read as dates, equality on the start when only the start does, and nothing when the
    ''' start is blank.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                Dim qc As DataQueryCriteria
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.BETWEEN
                qc.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim qc As DataQueryCriteria
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Always sets TruncDate True, whereas the three-argument Range leaves the choice to the
    ''' caller.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsDate(value))) Then

            Dim qc As DataQueryCriteria
            qc = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Bounds given as Date values skip the string checks, so every call adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Shows the rules shared by the text filters on Creat_BY, Mod_BY, Activ_YN, Accounting_Desc_TX
    ''' and Taxable_YN. Whitespace-only input is rejected by the Trim test, but the untrimmed value
    ''' is what gets matched, so " ab" searches for " ab".
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the extra argument. Equals
    ''' omits it, and that is the only difference between Equals and EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to one of the filters above: "C" contains, "E" equals, "SW" starts
    ''' with, "EW" ends with, and "ENC" equals with the extra True. The tests run top to bottom, so
    ''' an empty code takes the "E" branch. In VB a Nothing code compares equal to String.Empty, so
    ''' it also gives plain equality. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values go into the IN list without trimming, so a list entry must match the stored text
    ''' exactly as written.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Compares against the full value CDate returns; no TruncDate flag is set in this method.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsDate(value))) Then

            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Follows the same BETWEEN or start-only equality choice as the other Range methods, applied
    ''' to Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                Dim qc As DataQueryCriteria
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.BETWEEN
                qc.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim qc As DataQueryCriteria
                qc = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Amounts to Mod_DT equality on the given day, with TruncDate set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsDate(value))) Then

            Dim qc As DataQueryCriteria
            qc = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' A strict lower bound. Pair it with SetWhere_Mod_DT_LessThan to get an open interval.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The value is matched as typed, with surrounding spaces kept. Only Nothing, empty and
    ''' all-space input are skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Creat_BY, applied to Mod_BY. An unrecognised code adds no
    ''' criterion even when value is filled.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN gets the full set of text filters. Equals("Y") adds Activ_YN = 'Y' as a String
    ''' criterion without the extra True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' "C", "E", "SW", "EW" and "ENC" select contains, equals, starts with, ends with and flagged
    ''' equals. An empty or Nothing code gives plain equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A list such as {"Y", "N"} adds Activ_YN IN ('Y', 'N'); an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Nonzero numeric text becomes a Decimal equality test, and anything else is ignored.
    ''' </summary>
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero passes here, so "0" keeps every row whose House_Pymt_Sale_Dtl_ID is above zero.
    ''' </summary>
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "House_Pymt_Sale_Dtl_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "0" is skipped, so this method cannot select a House_Charge_Pymt_ID of zero; use IsNull or
    ''' GreaterThan for presence checks.
    ''' </summary>
    Public Sub SetWhere_House_Charge_Pymt_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("House_Charge_Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_House_Charge_Pymt_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("House_Charge_Pymt_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_House_Charge_Pymt_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "House_Charge_Pymt_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_House_Charge_Pymt_ID_IsNull()
        m_DataQuery.AddCriteria("House_Charge_Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_House_Charge_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("House_Charge_Pymt_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Reg_Bal_Batch_ID follows the same Decimal equality pattern as the other ID columns.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Reg_Bal_Batch_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Bal_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality, without the extra True that the pattern methods below pass.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The value is passed as given, and any wildcard wrapping for the contains test is left to the
    ''' criterion's operator.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Contains(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns. Because of the top-to-bottom order, the empty-code
    ''' test on the "ENC" line is never the one that matches.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each description string goes into the IN list unchanged, so only exact matches count.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Accounting_Desc_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Accounting_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Taxable_YN text is matched exactly as passed, so "y" and "Y" are different values unless a
    ''' case-flagged method is used.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Taxable_YN_Contains(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Taxable_YN_StartsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Taxable_YN_EndsWith(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Taxable_YN_EqualsNoCase(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then

            m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Without a value nothing is added, whatever the option code is.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN(ByVal value As String, ByVal QueryOption As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Taxable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Taxable_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Taxable_YN_IsNull()
        m_DataQuery.AddCriteria("Taxable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Taxable_YN_IsNotNull()
        m_DataQuery.AddCriteria("Taxable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Lot_ID uses the numeric checks, so "0", blank and non-numeric text leave the column
    ''' unrestricted.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Lot_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Lot_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Lot_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Lot_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Lot_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Lot_ID_IsNull()
        m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Lot_ID_IsNotNull()
        m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A nonzero numeric string adds Inventory_Cost_Adjust_ID = value as a Decimal, with CDec doing
    ''' the conversion after the CDbl zero test.
    ''' </summary>
    Public Sub SetWhere_Inventory_Cost_Adjust_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value)) _
            AndAlso (CDbl(value) <> 0)) Then

            m_DataQuery.AddCriteria("Inventory_Cost_Adjust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Negative and zero bounds are accepted, unlike in the Equals variant.
    ''' </summary>
    Public Sub SetWhere_Inventory_Cost_Adjust_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
            AndAlso (Not String.IsNullOrEmpty(value.Trim)) _
            AndAlso (IsNumeric(value))) Then

            m_DataQuery.AddCriteria("Inventory_Cost_Adjust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Nothing is added for an empty list, and the items are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Inventory_Cost_Adjust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria
            qc.colname = "Inventory_Cost_Adjust_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Inventory_Cost_Adjust_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Cost_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds IS NOT NULL on Inventory_Cost_Adjust_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Inventory_Cost_Adjust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Cost_Adjust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region 'Where Clauses


End Class
