''' <summary>
''' Builds the WHERE conditions for the sale locator view. Each SetWhere method adds at most one
''' criterion to the inherited DataQuery. Most skip silently on Nothing or blank input, so passing
''' an empty search field leaves the query as it was. Filters on sale lines and payments use a
''' Sale_ID IN (subquery) criterion instead of a join, so a sale row is not repeated when several of
''' its lines or payments match.
''' </summary>
Public Class V_PosJournalLocatorQueryHelper
    Inherits GalriVik.BaseQueryHelper


    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Finds sales that have at least one line whose item carries the given UPC. Pass isSuspend as
    ''' True when searching suspended sales, so the subquery reads Sale_Dtl_Suspend instead of
    ''' Sale_Dtl.
    ''' </summary>
    Public Sub SetWhere_Sku_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        ' Nothing, empty and all-space input add no criterion. Only the test uses the trimmed
        ' text; the value stored in the child criterion is the untrimmed input, so surrounding
        ' spaces reach the comparison.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            ' The master criterion matches the outer Sale_ID against the Sale_ID values the
            ' subquery returns.
            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery

            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            ' The table name appears twice: once as the FROM table and once to qualify item_id in
            ' the join. For example: "Select Sale_ID from Sale_Dtl_Suspend inner join upc on
            ' upc.item_id = Sale_Dtl_Suspend.item_id". The join puts UPC_TX in scope for the child
            ' criterion below.
            master.NamedSubQuery = String.Format("Select Sale_ID from {0} inner join upc on upc.item_id = {1}.item_id", childTableName, childTableName)

            ' The child is built with New, not NewQueryCriteria, because it belongs to the
            ' subquery and not to the outer query.
            child = New GalriVik.DataQueryCriteria
            child.colname = "UPC_TX"
            child.value = value
            child.op = GalriVik.DataqueryOps._Equals

            master.NameSubQueryCriteria.Add(child)

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Finds sales with any line for the given Item_ID. The value is not checked to be numeric; it
    ''' is compared exactly as given.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery

            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            ' This subquery text has no WHERE clause of its own. The Item_ID condition comes only
            ' from the child criterion.
            master.NamedSubQuery = String.Format("Select Sale_ID from {0}", childTableName)

            child = New GalriVik.DataQueryCriteria
            child.colname = "Item_ID"
            child.value = value
            child.op = GalriVik.DataqueryOps._Equals

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Finds sales with a line whose Unit_Price_NR equals the value exactly. There is no numeric
    ''' check or rounding, so "4.5" does not match a price stored as 4.499.
    ''' </summary>
    Public Sub SetWhere_UnitPrice_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery

            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            master.NamedSubQuery = String.Format("Select Sale_ID from {0}", childTableName)

            child = New GalriVik.DataQueryCriteria
            child.colname = "Unit_Price_NR"
            child.value = value
            child.op = GalriVik.DataqueryOps._Equals

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Finds sales with a line whose quantity times unit price, rounded to two places, equals the
    ''' value.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery

            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            master.NamedSubQuery = String.Format("Select Sale_ID from {0}", childTableName)

            child = New GalriVik.DataQueryCriteria
            ' The column name is an SQL expression and goes into the subquery as written, so it
            ' must stay valid against both line tables. Example: quantity 3 at 1.333 gives 3.999,
            ' which rounds to 4.00. In that case "4" matches and "3.999" does not.
            child.colname = "ROUND((Qty_Sold_NR * Unit_Price_NR), 2)"
            child.value = value
            child.op = GalriVik.DataqueryOps._Equals

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Finds sales with a payment whose Amnt_NR equals the value. A sale paid in two parts matches
    ''' on either part's amount, not on the sum. Payments are always read from Pymt; this method has
    ''' no suspend switch.
    ''' </summary>
    Public Sub SetWhere_Pymt_Equals(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            master.NamedSubQuery = "Select Sale_ID from Pymt"

            child = New GalriVik.DataQueryCriteria
            child.colname = "Amnt_NR"
            child.value = value
            child.op = GalriVik.DataqueryOps._Equals

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Finds sales with a payment whose Cust_Name contains the value.
    ''' </summary>
    Public Sub SetWhere_CardholderName_Contains(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            master.NamedSubQuery = "Select Sale_ID from Pymt"

            child = New GalriVik.DataQueryCriteria
            child.colname = "Cust_Name"
            child.value = value
            ' This is a substring match, so a short value such as a single letter matches many
            ' payments.
            child.op = GalriVik.DataqueryOps.Contains

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Despite the name, this is a substring match on APROVCODE_TX, so "12" also matches "3124".
    ''' </summary>
    Public Sub SetWhere_ApprovalCode_Equals(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            master.NamedSubQuery = "Select Sale_ID from Pymt"

            child = New GalriVik.DataQueryCriteria
            child.colname = "APROVCODE_TX"
            child.value = value
            child.op = GalriVik.DataqueryOps.Contains

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Finds sales by payment document number. Despite the name, Doc_Num_TX is matched as a
    ''' substring.
    ''' </summary>
    Public Sub SetWhere_CardNumber_Equals(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            master.NamedSubQuery = "Select Sale_ID from Pymt"
            master.StartParen = True
            master.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And

            ' This child goes into the Pymt subquery. It matches payments whose Doc_Num_TX
            ' contains the value anywhere.
            child = New GalriVik.DataQueryCriteria
            child.colname = "Doc_Num_TX"
            child.value = value
            child.op = GalriVik.DataqueryOps.Contains

            master.NameSubQueryCriteria.Add(child)

            child = Me.DataQuery.NewQueryCriteria()
            child.colname = "Card_No_TX"
            child.op = GalriVik.DataqueryOps._Equals
            child.value = value
            child.EndParen = True
            child.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or


        End If
    End Sub

    ''' <summary>
    ''' Filters by payment type code. "ALL" adds no criterion at all. "PAYOUT" searches sale lines
    ''' instead of payments. Any other non-blank code searches active payment rows.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_Co_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        ' The checks against "ALL" and "PAYOUT" compare the text exactly as passed, with no
        ' trimming. So " ALL" is treated as a payment code and searched for.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso value <> "ALL" AndAlso value <> "PAYOUT" Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            master.NamedSubQuery = "Select Sale_ID from Pymt"

            ' Ref_Sale_Pay_CD is matched as a substring. A short code therefore also matches
            ' longer codes that contain it.
            child = New GalriVik.DataQueryCriteria
            child.colname = "Ref_Sale_Pay_CD"
            child.value = value
            child.op = GalriVik.DataqueryOps.Contains
            master.NameSubQueryCriteria.Add(child)

            ' A second child criterion in the same Pymt subquery. Only payment rows whose Activ_YN
            ' contains "Y" take part.
            child = New GalriVik.DataQueryCriteria
            child.colname = "Activ_YN"
            child.value = "Y"
            child.op = GalriVik.DataqueryOps.Contains
            master.NameSubQueryCriteria.Add(child)

        ElseIf (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso value = "PAYOUT" Then
            ' The PAYOUT branch reads sale lines, and isSuspend only has an effect here. The
            ' payment branch above always reads Pymt.
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            master.NamedSubQuery = String.Format("Select Sale_ID from {0}", childTableName)

            ' Matches lines whose Name_TX starts with the literal "Pay Out", ignoring the value
            ' that was passed in.
            child = New GalriVik.DataQueryCriteria
            child.colname = "Name_TX"
            child.value = "Pay Out"
            child.op = GalriVik.DataqueryOps.StartsWith
            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    Public Sub SetWhere_SaleDtlId_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery

            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            ' Sale_ID is qualified with the table name in the select list, e.g. "Select
            ' Sale_Dtl.sale_id from Sale_Dtl".
            master.NamedSubQuery = String.Format("Select {0}.sale_id from {1}", childTableName, childTableName)

            child = New GalriVik.DataQueryCriteria
            child.colname = "sale_dtl_id"
            child.value = value
            child.op = GalriVik.DataqueryOps.Contains

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub

    ''' <summary>
    ''' Finds sales with a line in the given department. Pass isSuspend as True to search
    ''' Sale_Dtl_Suspend.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            master.NamedSubQuery = String.Format("Select sale_id FROM {0}", childTableName)


            child = New GalriVik.DataQueryCriteria
            child.colname = "Dept_ID"
            child.value = value
            child.op = GalriVik.DataqueryOps._Equals

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub


    ''' <summary>
    ''' Finds sales with a line in any of the listed departments. Unlike the other subquery filters,
    ''' the department condition is written into the subquery text, not into child criteria. Nothing
    ''' or an empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String), Optional ByVal isSuspend As Boolean = False)

        If (Not values Is Nothing) AndAlso (values.Count > 0) Then
            Dim master As GalriVik.DataQueryCriteria
            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            Dim childTableName As String
            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            ' The opening "IN(" is written here and closed after the loop. The two parts must stay
            ' in step, or the subquery text is left unbalanced.
            master.NamedSubQuery = String.Format("SELECT Sale_ID FROM {0} WHERE Dept_ID IN(", childTableName)
            Dim list As String = ""
            ' Entries that are Nothing, empty, or do not parse as a decimal are skipped without
            ' any error.
            For Each tmpStr As String In values
                Dim deptId As Decimal
                ' Each entry is parsed and then re-rendered with the invariant culture, so only
                ' numeric text reaches the subquery string and the separator is always a period.
                ' Example: {"10", " 20 ", "x"} gives "SELECT Sale_ID FROM Sale_Dtl WHERE Dept_ID
                ' IN(10,20)".
                If Not String.IsNullOrEmpty(tmpStr) AndAlso Decimal.TryParse(tmpStr.Trim, System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture, deptId) Then
                    ' The comma goes before every entry except the first, so the list never starts
                    ' or ends with a comma.
                    If list <> "" Then list &= ","
                    list &= deptId.ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
            Next
            If list = "" Then list = "NULL"
            master.NamedSubQuery &= list & ")"
        End If
    End Sub

    ''' <summary>
    ''' Finds sales with a line in the given Category_ID. The value is compared as given, with no
    ''' numeric check.
    ''' </summary>
    Public Sub SetWhere_Categ_Equals(ByVal value As String, Optional ByVal isSuspend As Boolean = False)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Dim master As GalriVik.DataQueryCriteria
            Dim child As GalriVik.DataQueryCriteria
            Dim childTableName As String

            master = Me.DataQuery.NewQueryCriteria()
            master.colname = "Sale_ID"
            master.op = GalriVik.DataqueryOps.InQuery
            childTableName = "Sale_Dtl"
            If (isSuspend) Then
                childTableName = "Sale_Dtl_Suspend"
            End If
            master.NamedSubQuery = String.Format("select sale_id FROM {0}", childTableName)


            child = New GalriVik.DataQueryCriteria
            child.colname = "Category_ID"
            child.value = value
            child.op = GalriVik.DataqueryOps._Equals

            master.NameSubQueryCriteria.Add(child)


        End If
    End Sub
    ''' <summary>
    ''' Retrieves record where Sale_ID equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_ID to search for
    ''' </param>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)

        ' Zero counts as "no filter". "0", "0.00" and "-0" add nothing, so this method cannot
        ' search for a Sale_ID of zero. IsNumeric and CDec use the current culture.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Sale_ID is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_ID to search for
    ''' </param>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)

        ' Unlike Equals, zero is accepted here, so "0" adds Sale_ID > 0. The raw string is passed
        ' on instead of the CDec result.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion.
        If values.Count > 0 Then

            ' No further call attaches this criterion in this method; it is created through
            ' DataQuery.NewQueryCriteria and only configured here.
            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Sale_ID"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Sale_ID is Null
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        ' Always adds the condition; there is no input to check.
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Store_ID equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Store_ID to search for
    ''' </param>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        ' Zero counts as "no filter", the same as for Sale_ID. Store 0 cannot be searched for with
        ' this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Store_ID is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Store_ID to search for
    ''' </param>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike Equals.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Store_ID"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Store_ID is Null
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Reg_Num_NR equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Reg_Num_NR to search for
    ''' </param>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)

        ' Zero counts as "no filter", so register 0 cannot be searched for with this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Reg_Num_NR is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Reg_Num_NR to search for
    ''' </param>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)

        ' The raw string is passed on, and zero is accepted.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Reg_Num_NR"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Reg_Num_NR is Null
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where User_ID equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of User_ID to search for
    ''' </param>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)

        ' Zero counts as "no filter", so User_ID 0 cannot be searched for with this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where User_ID is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of User_ID to search for
    ''' </param>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike Equals.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("User_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "User_ID"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where User_ID is Null
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Invoice_ID equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Invoice_ID to search for
    ''' </param>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)

        ' Zero counts as "no filter", so Invoice_ID 0 cannot be searched for with this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Invoice_ID is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Invoice_ID to search for
    ''' </param>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike Equals.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Invoice_ID"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Invoice_ID is Null
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where POS_Sale_NR equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of POS_Sale_NR to search for
    ''' </param>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)

        ' Zero counts as "no filter", so POS_Sale_NR 0 cannot be searched for with this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where POS_Sale_NR is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of POS_Sale_NR to search for
    ''' </param>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike Equals.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "POS_Sale_NR"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where POS_Sale_NR is Null
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_DT equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)

        ' IsDate and CDate read the text in the current culture. No TruncDate is set, so the time
        ' part takes part in the comparison. A date-only string converts to midnight.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves Trans_DT date range
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Trans_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Trans_DT search
    ''' </param>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always truncates to the date part.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Retrieves Trans_DT date range with truncDateField
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Trans_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Trans_DT search
    ''' </param>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A start value is required. A blank or Nothing start adds no criterion, even when the end
        ' value is a valid date.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then

            ' When both values are dates, the range runs from start to end. IsDate returns False
            ' for Nothing, so a missing end falls through to the branch below.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Trans_DT"
                ' The two values are not reordered. A start later than the end is passed on as
                ' given.
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.Endvalue = CDate(EndValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps.BetWeen
                dataQueryCriteria.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then

                ' The end is missing or not a date, so the filter matches the start date alone
                ' instead of an open range.
                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Trans_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
                dataQueryCriteria.TruncDate = TruncDateField
                dataQueryCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves truncated Trans_DT and compare only with month, day and year excluding time portion
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)

        ' Compares only the date part, so every Trans_DT on that day matches whatever its time of
        ' day.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dataQueryCriteria.colname = "Trans_DT"
            dataQueryCriteria.value = CDate(value)
            dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            dataQueryCriteria.TruncDate = True
            dataQueryCriteria.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Trans_DT is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)

        ' Date is a value type, so this always adds a criterion. Passing Nothing gives the minimum
        ' Date, which matches almost every row. The comparison is strict, so a row with exactly
        ' this value is excluded.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_DT is less than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)

        ' Always adds a criterion. Rows equal to the value are excluded.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_DT is Null
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Sale_DT equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_DT to search for
    ''' </param>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)

        ' No TruncDate is set, so a date-only string converts to midnight and the time part takes
        ' part in the comparison.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves Sale_DT date range
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Sale_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Sale_DT search
    ''' </param>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always truncates to the date part.
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Retrieves Sale_DT date range with truncDateField
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Sale_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Sale_DT search
    ''' </param>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A start value is required. A blank start adds no criterion, even when the end is a date.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then

            ' When both values are dates the range is used. Otherwise, if the start is a date, the
            ' filter matches that date alone.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Sale_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.Endvalue = CDate(EndValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps.BetWeen
                dataQueryCriteria.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then

                ' The end is missing or not a date, so this matches the start date only.
                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Sale_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
                dataQueryCriteria.TruncDate = TruncDateField
                dataQueryCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves truncated Sale_DT and compare only with month, day and year excluding time portion
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_DT to search for
    ''' </param>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)

        ' Compares only the date part of Sale_DT.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dataQueryCriteria.colname = "Sale_DT"
            dataQueryCriteria.value = CDate(value)
            dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            dataQueryCriteria.TruncDate = True
            dataQueryCriteria.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Sale_DT is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_DT to search for
    ''' </param>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)

        ' Date is a value type, so a criterion is always added. The comparison is strict.
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Sale_DT is less than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_DT to search for
    ''' </param>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Sale_DT is Null
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Void_YN equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Void_YN to search for
    ''' </param>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)

        ' Plain equality with no case flag. Use EqualsNoCase for the lowercased comparison.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Void_YN contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Void_YN to search for
    ''' </param>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)

        ' The True argument asks for the lowercased comparison described in the summary.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Void_YN starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Void_YN to search for
    ''' </param>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Void_YN ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Void_YN to search for
    ''' </param>
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Void_YN equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Void_YN to search for
    ''' </param>
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Picks the comparison from a short code: C contains, E or empty exact, SW starts with, EW
    ''' ends with, ENC lowercased equality. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            ' The codes are compared exactly, so "c" or " C" matches no branch and adds no
            ' criterion.
            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' An empty QueryOption, or Nothing (which VB treats as equal to an empty string),
                ' is taken by this branch because it is tested before ENC.
                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Void_YN"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Void_YN is Null
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Total_NR equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Total_NR to search for
    ''' </param>
    Public Sub SetWhere_Total_NR_Equals(ByVal value As String)

        ' Zero counts as "no filter", so a sale total of exactly 0 cannot be searched for with
        ' this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("Total_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Total_NR is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Total_NR to search for
    ''' </param>
    Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)

        ' Zero is accepted here, so "0" adds Total_NR > 0. Negative totals are accepted as well.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("Total_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Total_NR_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Total_NR"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Total_NR is Null
    ''' </summary>
    Public Sub SetWhere_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Total_NR_IsNotNull()
        m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_Complete_DT equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_Complete_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)

        ' No TruncDate is set, so the time part of Trans_Complete_DT must match too.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves Trans_Complete_DT date range
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Trans_Complete_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Trans_Complete_DT search
    ''' </param>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always truncates to the date part.
        SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Retrieves Trans_Complete_DT date range with truncDateField
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Trans_Complete_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Trans_Complete_DT search
    ''' </param>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A start value is required; a blank start adds nothing even with a valid end.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then

            ' Both dates give a range. A start date alone gives a match on that date.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Trans_Complete_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.Endvalue = CDate(EndValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps.BetWeen
                dataQueryCriteria.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then

                ' Taken when the end is missing or not a date.
                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Trans_Complete_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
                dataQueryCriteria.TruncDate = TruncDateField
                dataQueryCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves truncated Trans_Complete_DT and compare only with month, day and year excluding time portion
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_Complete_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)

        ' Compares only the date part of Trans_Complete_DT.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dataQueryCriteria.colname = "Trans_Complete_DT"
            dataQueryCriteria.value = CDate(value)
            dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            dataQueryCriteria.TruncDate = True
            dataQueryCriteria.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Trans_Complete_DT is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_Complete_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As Date)

        ' Always adds a criterion; the comparison is strict.
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_Complete_DT is less than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_Complete_DT to search for
    ''' </param>
    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_Complete_DT is Null
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_UID equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_UID to search for
    ''' </param>
    Public Sub SetWhere_Trans_UID_Equals(ByVal value As String)

        ' Plain equality with no case flag; EqualsNoCase compares lowercased values.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Trans_UID contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_UID to search for
    ''' </param>
    Public Sub SetWhere_Trans_UID_Contains(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Trans_UID starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_UID to search for
    ''' </param>
    Public Sub SetWhere_Trans_UID_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Trans_UID ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_UID to search for
    ''' </param>
    Public Sub SetWhere_Trans_UID_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Trans_UID equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Trans_UID to search for
    ''' </param>
    Public Sub SetWhere_Trans_UID_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Void_YN. An empty or Nothing QueryOption gives exact
    ''' equality, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_UID(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Trans_UID", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Trans_UID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Trans_UID"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Trans_UID is Null
    ''' </summary>
    Public Sub SetWhere_Trans_UID_IsNull()
        m_DataQuery.AddCriteria("Trans_UID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_UID_IsNotNull()
        m_DataQuery.AddCriteria("Trans_UID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Creat_BY equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_BY to search for
    ''' </param>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        ' Plain equality with no case flag.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Creat_BY contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_BY to search for
    ''' </param>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Creat_BY starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_BY to search for
    ''' </param>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Creat_BY ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_BY to search for
    ''' </param>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Creat_BY equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_BY to search for
    ''' </param>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Option codes: C, E or empty, SW, EW, ENC. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Creat_BY"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Creat_BY is Null
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Creat_DT equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_DT to search for
    ''' </param>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        ' No TruncDate is set; the time part of Creat_DT must match too.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves Creat_DT date range
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Creat_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Creat_DT search
    ''' </param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always truncates to the date part.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Retrieves Creat_DT date range with truncDateField
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Creat_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Creat_DT search
    ''' </param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A start value is required; a blank start adds nothing even with a valid end.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then

            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Creat_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.Endvalue = CDate(EndValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps.BetWeen
                dataQueryCriteria.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then

                ' Taken when the end is missing or not a date; matches the start date only.
                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Creat_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
                dataQueryCriteria.TruncDate = TruncDateField
                dataQueryCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves truncated Creat_DT and compare only with month, day and year excluding time portion
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_DT to search for
    ''' </param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        ' Compares only the date part of Creat_DT.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dataQueryCriteria.colname = "Creat_DT"
            dataQueryCriteria.value = CDate(value)
            dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            dataQueryCriteria.TruncDate = True
            dataQueryCriteria.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Creat_DT is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_DT to search for
    ''' </param>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        ' Always adds a criterion; the comparison is strict.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Creat_DT is less than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Creat_DT to search for
    ''' </param>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Creat_DT is Null
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Mod_BY equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_BY to search for
    ''' </param>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        ' Plain equality with no case flag.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Mod_BY contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_BY to search for
    ''' </param>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Mod_BY starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_BY to search for
    ''' </param>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Mod_BY ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_BY to search for
    ''' </param>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Mod_BY equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_BY to search for
    ''' </param>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Option codes: C, E or empty, SW, EW, ENC. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Mod_BY"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Mod_BY is Null
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Mod_DT equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_DT to search for
    ''' </param>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        ' No TruncDate is set; the time part of Mod_DT must match too.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves Mod_DT date range
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Mod_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Mod_DT search
    ''' </param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload always truncates to the date part.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Retrieves Mod_DT date range with truncDateField
    ''' </summary>
    ''' <param name="StartValue">
    ''' Start date of Mod_DT search
    ''' </param>
    ''' <param name="EndValue">
    ''' End date of Mod_DT search
    ''' </param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A start value is required; a blank start adds nothing even with a valid end.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then

            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Mod_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.Endvalue = CDate(EndValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps.BetWeen
                dataQueryCriteria.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then

                ' Taken when the end is missing or not a date; matches the start date only.
                Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dataQueryCriteria.colname = "Mod_DT"
                dataQueryCriteria.value = CDate(StartValue)
                dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
                dataQueryCriteria.TruncDate = TruncDateField
                dataQueryCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves truncated Mod_DT and compare only with month, day and year excluding time portion
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_DT to search for
    ''' </param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' Compares only the date part of Mod_DT.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            Dim dataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dataQueryCriteria.colname = "Mod_DT"
            dataQueryCriteria.value = CDate(value)
            dataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            dataQueryCriteria.TruncDate = True
            dataQueryCriteria.DataType = "DateTime"

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Mod_DT is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_DT to search for
    ''' </param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        ' Always adds a criterion; the comparison is strict.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Mod_DT is less than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Mod_DT to search for
    ''' </param>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Retrieves record where Mod_DT is Null
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Activ_YN equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Activ_YN to search for
    ''' </param>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' Plain equality with no case flag. For a lowercased match use EqualsNoCase.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Activ_YN contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Activ_YN to search for
    ''' </param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Activ_YN starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Activ_YN to search for
    ''' </param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Activ_YN ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Activ_YN to search for
    ''' </param>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Activ_YN equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Activ_YN to search for
    ''' </param>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Option codes: C, E or empty, SW, EW, ENC. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Activ_YN"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Activ_YN is Null
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Cust_Info_TX equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Cust_Info_TX to search for
    ''' </param>
    Public Sub SetWhere_Cust_Info_TX_Equals(ByVal value As String)

        ' Plain equality with no case flag.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Cust_Info_TX contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Cust_Info_TX to search for
    ''' </param>
    Public Sub SetWhere_Cust_Info_TX_Contains(ByVal value As String)

        ' The lowercased substring match is the loosest text filter here. A one-letter value
        ' matches most rows.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Cust_Info_TX starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Cust_Info_TX to search for
    ''' </param>
    Public Sub SetWhere_Cust_Info_TX_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Cust_Info_TX ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Cust_Info_TX to search for
    ''' </param>
    Public Sub SetWhere_Cust_Info_TX_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Cust_Info_TX equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Cust_Info_TX to search for
    ''' </param>
    Public Sub SetWhere_Cust_Info_TX_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Option codes: C, E or empty, SW, EW, ENC. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Cust_Info_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Cust_Info_TX"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Cust_Info_TX is Null
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_IsNull()
        m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_Info_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where ItemNum equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of ItemNum to search for
    ''' </param>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)

        ' Zero counts as "no filter", so ItemNum 0 cannot be searched for with this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("ItemNum", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where ItemNum is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of ItemNum to search for
    ''' </param>
    Public Sub SetWhere_ItemNum_GreaterThan(ByVal value As String)

        ' Zero is accepted here, unlike Equals.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("ItemNum", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "ItemNum"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where ItemNum is Null
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where ItemTotal equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of ItemTotal to search for
    ''' </param>
    Public Sub SetWhere_ItemTotal_Equals(ByVal value As String)

        ' Zero counts as "no filter", so an ItemTotal of exactly 0 cannot be searched for.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("ItemTotal", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where ItemTotal is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of ItemTotal to search for
    ''' </param>
    Public Sub SetWhere_ItemTotal_GreaterThan(ByVal value As String)

        ' Zero and negative values are accepted here.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("ItemTotal", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_ItemTotal_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "ItemTotal"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where ItemTotal is Null
    ''' </summary>
    Public Sub SetWhere_ItemTotal_IsNull()
        m_DataQuery.AddCriteria("ItemTotal", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemTotal_IsNotNull()
        m_DataQuery.AddCriteria("ItemTotal", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where SaleTotal equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of SaleTotal to search for
    ''' </param>
    Public Sub SetWhere_SaleTotal_Equals(ByVal value As String)

        ' Zero counts as "no filter", so a SaleTotal of exactly 0 cannot be searched for.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("SaleTotal", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where SaleTotal is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of SaleTotal to search for
    ''' </param>
    Public Sub SetWhere_SaleTotal_GreaterThan(ByVal value As String)

        ' Zero and negative values are accepted here.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("SaleTotal", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_SaleTotal_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "SaleTotal"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where SaleTotal is Null
    ''' </summary>
    Public Sub SetWhere_SaleTotal_IsNull()
        m_DataQuery.AddCriteria("SaleTotal", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SaleTotal_IsNotNull()
        m_DataQuery.AddCriteria("SaleTotal", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Users_UserID equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Users_UserID to search for
    ''' </param>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)

        ' Zero counts as "no filter", so Users_UserID 0 cannot be searched for with this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Users_UserID is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Users_UserID to search for
    ''' </param>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Users_UserID"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Users_UserID is Null
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Cust_ID equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Cust_ID to search for
    ''' </param>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)

        ' Zero counts as "no filter", so Cust_ID 0 cannot be searched for with this method.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where Cust_ID is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Cust_ID to search for
    ''' </param>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)

        ' Zero is accepted here, so "0" adds Cust_ID > 0.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Cust_ID"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Cust_ID is Null
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Card_No_TX equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Card_No_TX to search for
    ''' </param>
    Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)

        ' Exact match on Card_No_TX in the view itself, with no payment subquery. For the
        ' payment-row search use SetWhere_CardNumber_Equals.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Card_No_TX contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Card_No_TX to search for
    ''' </param>
    Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)

        ' The substring match is lowercased, so letters in the stored number do not need matching
        ' case.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Card_No_TX starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Card_No_TX to search for
    ''' </param>
    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Card_No_TX ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Card_No_TX to search for
    ''' </param>
    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Card_No_TX equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Card_No_TX to search for
    ''' </param>
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Option codes: C, E or empty, SW, EW, ENC. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Card_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Card_No_TX"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Card_No_TX is Null
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where FullName equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of FullName to search for
    ''' </param>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)

        ' Plain equality with no case flag.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased FullName contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of FullName to search for
    ''' </param>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased FullName starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of FullName to search for
    ''' </param>
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased FullName ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of FullName to search for
    ''' </param>
    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased FullName equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of FullName to search for
    ''' </param>
    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Option codes: C, E or empty, SW, EW, ENC. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "FullName"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where FullName is Null
    ''' </summary>
    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where Sale_Sts_CD equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_Sts_CD to search for
    ''' </param>
    Public Sub SetWhere_Sale_Sts_CD_Equals(ByVal value As String)

        ' Plain equality with no case flag.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Sale_Sts_CD contains lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_Sts_CD to search for
    ''' </param>
    Public Sub SetWhere_Sale_Sts_CD_Contains(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where lowercased Sale_Sts_CD starts with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_Sts_CD to search for
    ''' </param>
    Public Sub SetWhere_Sale_Sts_CD_StartsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Sale_Sts_CD ends with lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_Sts_CD to search for
    ''' </param>
    Public Sub SetWhere_Sale_Sts_CD_EndsWith(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where lowercased Sale_Sts_CD equals lowercased value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of Sale_Sts_CD to search for
    ''' </param>
    Public Sub SetWhere_Sale_Sts_CD_EqualsNoCase(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Option codes: C, E or empty, SW, EW, ENC. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Sts_CD(ByVal value As String, ByVal QueryOption As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then

                ' Empty QueryOption lands here because this branch is tested before ENC.
                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_Sale_Sts_CD_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "Sale_Sts_CD"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where Sale_Sts_CD is Null
    ''' </summary>
    Public Sub SetWhere_Sale_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Sale_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where PaymentTotal_NR equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of PaymentTotal_NR to search for
    ''' </param>
    Public Sub SetWhere_PaymentTotal_NR_Equals(ByVal value As String)

        ' Zero counts as "no filter", so a PaymentTotal_NR of exactly 0 cannot be searched for.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("PaymentTotal_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where PaymentTotal_NR is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of PaymentTotal_NR to search for
    ''' </param>
    Public Sub SetWhere_PaymentTotal_NR_GreaterThan(ByVal value As String)

        ' Zero and negative values are accepted here.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("PaymentTotal_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_PaymentTotal_NR_IN_List(ByVal values As List(Of String))

        ' values must not be Nothing; an empty list adds no criterion.
        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "PaymentTotal_NR"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where PaymentTotal_NR is Null
    ''' </summary>
    Public Sub SetWhere_PaymentTotal_NR_IsNull()
        m_DataQuery.AddCriteria("PaymentTotal_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PaymentTotal_NR_IsNotNull()
        m_DataQuery.AddCriteria("PaymentTotal_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Retrieves record where StoreName equals value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of StoreName to search for
    ''' </param>
    Public Sub SetWhere_StoreName_Equals(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then

            m_DataQuery.AddCriteria("StoreName", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

        End If

    End Sub
    ''' <summary>
    ''' Retrieves record where StoreName is greater than value	
    ''' </summary>
    ''' <param name="value">
    ''' Value of StoreName to search for
    ''' </param>
    Public Sub SetWhere_StoreName_GreaterThan(ByVal value As String)

        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then


            m_DataQuery.AddCriteria("StoreName", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)


        End If

    End Sub

    ''' <summary>
    ''' Retrieves all records in the List of Values
    ''' </summary>
    ''' <param name="values">
    ''' List of Values to search for records to return
    ''' </param>
    Public Sub SetWhere_StoreName_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim child As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            child.colname = "StoreName"
            child.op = GalriVik.DataqueryOps.InQuery
            child.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Retrieves record where StoreName is Null
    ''' </summary>
    Public Sub SetWhere_StoreName_IsNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_StoreName_IsNotNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
