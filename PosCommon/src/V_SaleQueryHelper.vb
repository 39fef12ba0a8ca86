Imports GalriVik
''' <summary>
''' Builds where criteria for the sales view on m_DataQuery, which comes from BaseQueryHelper. The
''' custom column methods filter sales through a Sale_ID IN subquery against the detail, UPC and
''' payment tables, and the remaining setters each filter one view column. Every setter that takes
''' text adds nothing when the text is Nothing, empty or only spaces, so blank search fields can be
''' passed straight through.
''' </summary>
Public Class V_SaleQueryHelper
    Inherits BaseQueryHelper

#Region " Helper Methods "

    Public Sub New()
        MyBase.New()

    End Sub

#Region " Custom Column Queries -> Transactions Search by Line Item Criteria"
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sku_Equals
    ''-- Description: Sets the where criteria for the Custom column Sku, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sku_Equals(ByVal value As String)
        ' A blank or all-space SKU adds no filter. Only this test trims; the text as given, spaces
        ' included, becomes the compared value.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            ' The outer criterion keeps only sales whose Sale_ID is returned by the named
            ' subquery. The subquery criteria added below form that subquery's where clause.
            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Sale_Dtl inner join upc on upc.item_id = sale_dtl.item_id"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' UPC_TX is reached through the join on item_id. A sale matches when any of its detail
            ' lines is for an item that carries this UPC.
            subQuerydqc1.colname = "UPC_TX"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps._Equals

            ' The criterion goes on the subquery's own list, not on m_DataQuery, so it narrows the
            ' inner select rather than the view.
            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Item_ID_Equals
    ''-- Description: Sets the where criteria for the Custom column Item_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' The item ID is taken as text with no numeric test. Unlike the view's numeric Equals
        ' setters, "0" here still adds a filter.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Sale_Dtl"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' A sale with this item on several lines still appears once, because the outer test is
            ' an IN on Sale_ID.
            subQuerydqc1.colname = "Item_ID"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps._Equals

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_UnitPrice_Equals
    ''-- Description: Sets the where criteria for the Custom column UnitPrice, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_UnitPrice_Equals(ByVal value As String)
        ' The price is not tested as numeric here, so any non-blank text adds a filter.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Sale_Dtl"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' One detail line at this unit price is enough for the whole sale to match.
            subQuerydqc1.colname = "Unit_Price_NR"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps._Equals

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ExtPrice_Equals
    ''-- Description: Sets the where criteria for the Custom column ExtPrice, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        ' A sale matches when any one of its detail lines has this extended price. The sale total
        ' plays no part.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Sale_Dtl"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' Extended price is worked out per detail line as quantity times unit price, rounded
            ' to two places. For example, 3 × 0.333 = 0.999 rounds to 1.00, so "1.00" finds that
            ' line and "0.999" does not.
            subQuerydqc1.colname = "ROUND((Qty_Sold_NR * Unit_Price_NR), 2)"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps._Equals

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
#End Region

#Region " Custom Column Queries -> Transactions Search by Payment Criteria"
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Pymt_Equals
    ''-- Description: Sets the where criteria for the Custom column Pymt, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Pymt_Equals(ByVal value As String)
        ' The amount is tested per payment row, not against the sale total. A sale paid 20.00 cash
        ' plus 15.50 card is found by "20.00" or "15.50" but not by "35.50".
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then


            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Pymt"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' Amnt_NR is compared for equality, so the text must equal the stored amount, not a
            ' rounded or summed figure.
            subQuerydqc1.colname = "Amnt_NR"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps._Equals

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_CardholderName_Contains
    ''-- Description: Sets the where criteria for the Custom column CardholderName, the corresponding OP is Contains
    ''-------------------------------------------------------------------
    Public Sub SetWhere_CardholderName_Contains(ByVal value As String)
        ' A partial name such as a surname is enough, since the match is Contains.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then


            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Pymt"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' Cust_Name is read from the payment row, so it is the name recorded with the card
            ' payment, not the sale's customer.
            subQuerydqc1.colname = "Cust_Name"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps.Contains

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ApprovalCode_Equals
    ''-- Description: Sets the where criteria for the Custom column ApprovalCode, the corresponding OP is Contains
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ApprovalCode_Equals(ByVal value As String)
        ' The approval code is matched with Contains, whatever the method name says, so part of a
        ' code is enough.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Pymt"

            Dim subQuerydqc1 As New DataQueryCriteria
            subQuerydqc1.colname = "APROVCODE_TX"
            subQuerydqc1.value = value
            ' Contains lets a partial approval code match several payments and so several sales.
            subQuerydqc1.op = DataqueryOps.Contains

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_CardNumber_Equals
    ''-- Description: Sets the where criteria for the Custom column CardNumber: document number Contains or card number Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_CardNumber_Equals(ByVal value As String)
        ' Blank input adds nothing, and so neither the document number nor the card number test is
        ' set up.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then


            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Pymt"
            'Start Query
            dqc1.StartParen = True
            ' The outer IN criterion opens a parenthesis and carries the OR condition.
            dqc1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

            Dim subQuerydqc1 As New DataQueryCriteria
            ' The document number is matched with Contains, so part of a document number is
            ' enough.
            subQuerydqc1.colname = "Doc_Num_TX"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps.Contains
            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object

            Dim subQuerydqc2 As DataQueryCriteria = DataQuery.NewQueryCriteria
            subQuerydqc2.colname = "Card_No_TX"
            subQuerydqc2.op = DataqueryOps._Equals
            subQuerydqc2.value = value
            subQuerydqc2.EndParen = True
            subQuerydqc2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Ref_Sale_Pay_Co_Equals
    ''-- Description: Sets the where criteria for the Custom column Ref_Sale_Pay_Co, the corresponding OP is Contains
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Ref_Sale_Pay_Co_Equals(ByVal value As String)
        ' "ALL" and "PAYOUT" never become a pay-code filter. "ALL" adds no criteria at all, and
        ' "PAYOUT" goes to the detail-line branch below. A Nothing value makes the whole test
        ' False. The non-short-circuit And still evaluates every part, but comparing Nothing with
        ' a string in VB does not throw.
        If (Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False) And value <> "ALL" And value <> "PAYOUT" Then


            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select Sale_ID from Pymt"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' The pay code is matched with Contains, not Equals. Any code that holds the given
            ' text as a substring also matches its payment rows.
            subQuerydqc1.colname = "Ref_Sale_Pay_CD"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps.Contains
            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object

            Dim subQuerydqc2 As New DataQueryCriteria
            ' Only payment rows whose Activ_YN contains "Y" count. A sale whose only matching
            ' payment row is inactive drops out of the results.
            subQuerydqc2.colname = "Activ_YN"
            subQuerydqc2.value = "Y"
            subQuerydqc2.op = DataqueryOps.Contains
            dqc1.NameSubQueryCriteria.Add(subQuerydqc2) 'Add subquery to current daq object
        Else
            ' Payouts are found from the sale lines, not from Pymt. A sale is kept when any of its
            ' detail lines has a name starting with "Pay Out".
            If (Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False) And value = "PAYOUT" Then

                Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
                dqc1.colname = "Sale_ID"
                dqc1.op = DataqueryOps.InQuery

                'Create named subquery
                dqc1.NamedSubQuery = "Select Sale_ID from Sale_Dtl"

                Dim subQuerydqc1 As New DataQueryCriteria
                subQuerydqc1.colname = "Name_TX"
                ' This prefix is fixed text. A payout item whose name does not begin with exactly
                ' these characters will not be found by the "PAYOUT" option.
                subQuerydqc1.value = "Pay Out"
                subQuerydqc1.op = DataqueryOps.StartsWith
                dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
            End If
        End If
    End Sub
#End Region

#Region " Custom Column Queries -> Sale Search by Sale_Dtl Criteria (IncludeSubQuery)"
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_SaleDtlId_Equals
    ''-- Description: Sets the where criteria for the Custom column SaleDtlId, the corresponding OP is Contains
    ''-------------------------------------------------------------------
    Public Sub SetWhere_SaleDtlId_Equals(ByVal value As String)
        ' sale_dtl_id is matched with Contains, so "12" also returns sales with a detail ID such
        ' as 112 or 1203.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then


            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "Select sale_dtl.sale_id from sale_dtl"

            Dim subQuerydqc1 As New DataQueryCriteria
            subQuerydqc1.colname = "sale_dtl_id"
            subQuerydqc1.value = value
            ' The subquery selects sale_dtl.sale_id, so one matching detail row brings in its
            ' whole sale.
            subQuerydqc1.op = DataqueryOps.Contains
            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
#End Region

#Region " Custom Column Queries -> Sale Search by Sale_Dtl"
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Dept_Equals
    ''-- Description: Sets the where criteria for the Custom column Dept_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' A sale is kept when at least one of its detail lines is in this department, not when all
        ' of its lines are.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "select sale_id FROM Sale_Dtl"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' The department ID is compared as text with Equals and no numeric test.
            subQuerydqc1.colname = "Dept_ID"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps._Equals

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Categ_Equals
    ''-- Description: Sets the where criteria for the Custom column Category_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Categ_Equals(ByVal value As String)
        ' As with departments, one detail line in the category is enough for the sale to match.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then

            Dim dqc1 As DataQueryCriteria = DataQuery.NewQueryCriteria  'IN list with subquery
            dqc1.colname = "Sale_ID"
            dqc1.op = DataqueryOps.InQuery

            'Create named subquery
            dqc1.NamedSubQuery = "select sale_id FROM Sale_Dtl"

            Dim subQuerydqc1 As New DataQueryCriteria
            ' Category_ID is compared with Equals on the text as given, with no numeric test.
            subQuerydqc1.colname = "Category_ID"
            subQuerydqc1.value = value
            subQuerydqc1.op = DataqueryOps._Equals

            dqc1.NameSubQueryCriteria.Add(subQuerydqc1) 'Add subquery to current daq object

        End If
    End Sub
#End Region
#End Region

#Region " SetWhere Methods for V_Sale "

#Region " Sale_ID Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_ID_Equals
    ''-- Description: Sets the where criteria for the column: Sale_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_ID_Equals(value As String)
        ' Text that fails IsNumeric adds nothing instead of throwing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' Zero means no filter here. "0" or "0.00" passes IsNumeric but adds nothing, so a
            ' Sale_ID of zero cannot be searched through this method.
            If CDbl(value) <> 0 Then
                ' A numeric string outside Decimal's range, such as "1E30", passes IsNumeric and
                ' CDbl but makes CDec throw OverflowException.
                m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_ID_GreaterThan
    ''-- Description: Sets the where criteria for the column: Sale_ID, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_ID_GreaterThan(value As String)
        ' Unlike Equals, zero and negative values are accepted here, so "0" still adds a filter.
        ' The value goes in as the string given, with "Decimal" as its type.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_ID_IN_List
    ''-- Description: Sets the where criteria for the column: Sale_ID, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. A Nothing list throws NullReferenceException at Count. The
        ' entries themselves are not tested as numeric here.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Sale_ID"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_ID_IsNull
    ''-- Description: Sets the where criteria for the column: Sale_ID, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_ID_IsNotNull
    ''-- Description: Sets the where criteria for the column: Sale_ID, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Store_ID Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_ID_Equals
    ''-- Description: Sets the where criteria for the column: Store_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_ID_Equals(value As String)
        ' Non-numeric text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A store ID of zero is read as no filter, so "0" adds nothing.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_ID_GreaterThan
    ''-- Description: Sets the where criteria for the column: Store_ID, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        ' Zero is accepted here, unlike Equals.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_ID_IN_List
    ''-- Description: Sets the where criteria for the column: Store_ID, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Store_ID"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_ID_IsNull
    ''-- Description: Sets the where criteria for the column: Store_ID, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_ID_IsNotNull
    ''-- Description: Sets the where criteria for the column: Store_ID, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Reg_Num_NR Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Reg_Num_NR_Equals
    ''-- Description: Sets the where criteria for the column: Reg_Num_NR, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Reg_Num_NR_Equals(value As String)
        ' Non-numeric register numbers add nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A zero register number adds nothing, so register 0 cannot be searched with Equals.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Reg_Num_NR_GreaterThan
    ''-- Description: Sets the where criteria for the column: Reg_Num_NR, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(value As String)
        ' Zero and negative values pass here and do add criteria.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Reg_Num_NR_IN_List
    ''-- Description: Sets the where criteria for the column: Reg_Num_NR, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Reg_Num_NR"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Reg_Num_NR_IsNull
    ''-- Description: Sets the where criteria for the column: Reg_Num_NR, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Reg_Num_NR_IsNotNull
    ''-- Description: Sets the where criteria for the column: Reg_Num_NR, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " User_ID Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_User_ID_Equals
    ''-- Description: Sets the where criteria for the column: User_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_User_ID_Equals(value As String)
        ' Non-numeric text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' User ID zero is read as no filter.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_User_ID_GreaterThan
    ''-- Description: Sets the where criteria for the column: User_ID, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_User_ID_GreaterThan(value As String)
        ' The raw string is passed on with type "Decimal"; only the IsNumeric test guards it.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_User_ID_IN_List
    ''-- Description: Sets the where criteria for the column: User_ID, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "User_ID"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_User_ID_IsNull
    ''-- Description: Sets the where criteria for the column: User_ID, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_User_ID_IsNotNull
    ''-- Description: Sets the where criteria for the column: User_ID, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Invoice_ID Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Invoice_ID_Equals
    ''-- Description: Sets the where criteria for the column: Invoice_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Invoice_ID_Equals(value As String)
        ' Non-numeric invoice text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' Zero adds nothing, so "0" cannot find invoice ID zero.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Invoice_ID_GreaterThan
    ''-- Description: Sets the where criteria for the column: Invoice_ID, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Invoice_ID_GreaterThan(value As String)
        ' Zero is accepted here.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Invoice_ID_IN_List
    ''-- Description: Sets the where criteria for the column: Invoice_ID, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Invoice_ID"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Invoice_ID_IsNull
    ''-- Description: Sets the where criteria for the column: Invoice_ID, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Invoice_ID_IsNotNull
    ''-- Description: Sets the where criteria for the column: Invoice_ID, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " POS_Sale_NR Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_POS_Sale_NR_Equals
    ''-- Description: Sets the where criteria for the column: POS_Sale_NR, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_POS_Sale_NR_Equals(value As String)
        ' Non-numeric text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A POS sale number of zero adds nothing.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_POS_Sale_NR_GreaterThan
    ''-- Description: Sets the where criteria for the column: POS_Sale_NR, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(value As String)
        ' Zero and negative numbers still add criteria here.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_POS_Sale_NR_IN_List
    ''-- Description: Sets the where criteria for the column: POS_Sale_NR, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "POS_Sale_NR"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_POS_Sale_NR_IsNull
    ''-- Description: Sets the where criteria for the column: POS_Sale_NR, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_POS_Sale_NR_IsNotNull
    ''-- Description: Sets the where criteria for the column: POS_Sale_NR, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Trans_DT Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_DT_Equals
    ''-- Description: Sets the where criteria for the column: Trans_DT, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_DT_Equals(value As String)
        ' IsDate and CDate read the text by the current culture's date format. A date without a
        ' time becomes midnight, so Equals then matches only rows stored at exactly midnight. Use
        ' the DateTrunc setter for a whole day.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_DT_Range
    ''-- Description: Sets the where criteria for the column: Trans_DT, the corresponding OP is DateRange
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form always asks for the stored date to be truncated.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Trans_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start adds nothing, even when the end is a valid date. An end date on its own
        ' never creates a filter.
        If Not StartValue Is Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' A range needs both ends to parse as dates. If the end is Nothing, blank or
            ' unparsable, the call falls back to Equals on the start alone. The start is not
            ' checked to be earlier than the end.
            If IsDate(StartValue) = True AndAlso (IsDate(EndValue) = True) Then
                Dim daq As DataQueryCriteria
                daq = m_DataQuery.NewQueryCriteria
                daq.colname = "Trans_DT"
                daq.value = CDate(StartValue)
                daq.Endvalue = CDate(EndValue)
                daq.op = DataqueryOps.Between
                ' TruncDate is passed through as given; it is True when called through the
                ' two-argument form.
                daq.TruncDate = TruncDateField
            Else
                ' This branch handles a start date with no usable end, giving an Equals test on
                ' the start date.
                If IsDate(StartValue) = True Then
                    Dim daq As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    daq.colname = "Trans_DT"
                    daq.value = CDate(StartValue)
                    daq.op = DataqueryOps._Equals
                    daq.TruncDate = TruncDateField
                    daq.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_DT_DateTrunc
    ''-- Description: Sets the where criteria for the column datetime: Equals and then Date Truncs the table field
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_DT_DateTrunc(value As String)
        ' Same input rules as Equals, but TruncDate is always True.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            Dim daq As DataQueryCriteria
            daq = m_DataQuery.NewQueryCriteria
            daq.colname = "Trans_DT"
            daq.value = CDate(value)
            daq.op = DataqueryOps._Equals
            daq.TruncDate = True
            daq.DataType = "DateTime"
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_DT_GreaterThan
    ''-- Description: Sets the where criteria for the column datetime: GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_DT_GreaterThan(value As DateTime)
        ' Takes a DateTime, so there is no parsing or blank test. A default DateTime still adds a
        ' filter.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_DT_LessThan
    ''-- Description: Sets the where criteria for the column datetime: LessThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_DT_LessThan(value As DateTime)
        ' As with GreaterThan, every call adds criteria; pair the two setters for an open-ended
        ' window.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_DT_IsNull
    ''-- Description: Sets the where criteria for the column datetime: IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_DT_IsNotNull
    ''-- Description: Sets the where criteria for the column datetime: NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Sale_DT Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_DT_Equals
    ''-- Description: Sets the where criteria for the column: Sale_DT, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_DT_Equals(value As String)
        ' The date is parsed by the current culture, and a date with no time part compares as
        ' midnight.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_DT_Range
    ''-- Description: Sets the where criteria for the column: Sale_DT, the corresponding OP is DateRange
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form defaults to truncating the stored date.
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start adds nothing, even when the end date is valid.
        If Not StartValue Is Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' Both ends must parse for a range. A bad or Nothing end drops to an Equals on the
            ' start date.
            If IsDate(StartValue) = True AndAlso (IsDate(EndValue) = True) Then
                Dim daq As DataQueryCriteria
                daq = m_DataQuery.NewQueryCriteria
                daq.colname = "Sale_DT"
                daq.value = CDate(StartValue)
                daq.Endvalue = CDate(EndValue)
                daq.op = DataqueryOps.Between
                daq.TruncDate = TruncDateField
            Else
                ' This branch is the start-only fallback when the end fails IsDate.
                If IsDate(StartValue) = True Then
                    Dim daq As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    daq.colname = "Sale_DT"
                    daq.value = CDate(StartValue)
                    daq.op = DataqueryOps._Equals
                    daq.TruncDate = TruncDateField
                    daq.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_DT_DateTrunc
    ''-- Description: Sets the where criteria for the column datetime: Equals and then Date Truncs the table field
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_DT_DateTrunc(value As String)
        ' Equals with TruncDate always set; the input rules are the same as the other date
        ' setters.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            Dim daq As DataQueryCriteria
            daq = m_DataQuery.NewQueryCriteria
            daq.colname = "Sale_DT"
            daq.value = CDate(value)
            daq.op = DataqueryOps._Equals
            daq.TruncDate = True
            daq.DataType = "DateTime"
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_DT_GreaterThan
    ''-- Description: Sets the where criteria for the column datetime: GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_DT_GreaterThan(value As DateTime)
        ' No validation is done here; any DateTime, including the default value, adds criteria.
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_DT_LessThan
    ''-- Description: Sets the where criteria for the column datetime: LessThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_DT_LessThan(value As DateTime)
        ' Every call adds criteria, because the DateTime argument cannot be blank.
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_DT_IsNull
    ''-- Description: Sets the where criteria for the column datetime: IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_DT_IsNotNull
    ''-- Description: Sets the where criteria for the column datetime: NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Void_YN Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_Equals
    ''-- Description: Sets the where criteria for the column: Void_YN, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_Equals(value As String)
        ' No True flag is passed, unlike EqualsNoCase, so this is the plain Equals form.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_Contains(value As String)
        ' The True flag requests the case-insensitive form, as the header says.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is the same Equals op as SetWhere_Void_YN_Equals but with the case-insensitive
            ' flag.
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Options are compared exactly, and an option not listed here adds no criteria. A
            ' Nothing option compares equal to String.Empty in VB, so it gives the case-sensitive
            ' Equals branch.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_IN_List
    ''-- Description: Sets the where criteria for the column: Void_YN, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Void_YN"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_IsNull
    ''-- Description: Sets the where criteria for the column: Void_YN, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_IsNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Void_YN_IsNotNull
    ''-- Description: Sets the where criteria for the column: Void_YN, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Total_NR Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Total_NR_Equals
    ''-- Description: Sets the where criteria for the column: Total_NR, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Total_NR_Equals(value As String)
        ' Non-numeric totals add nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A zero total adds nothing, so zero-total sales cannot be found through Equals. A
            ' numeric string beyond Decimal's range makes CDec throw.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Total_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Total_NR_GreaterThan
    ''-- Description: Sets the where criteria for the column: Total_NR, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Total_NR_GreaterThan(value As String)
        ' Zero and negative totals still add criteria here, so "0" keeps totals above zero.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Total_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Total_NR_IN_List
    ''-- Description: Sets the where criteria for the column: Total_NR, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Total_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Total_NR"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Total_NR_IsNull
    ''-- Description: Sets the where criteria for the column: Total_NR, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Total_NR_IsNotNull
    ''-- Description: Sets the where criteria for the column: Total_NR, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Total_NR_IsNotNull()
        m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Trans_Complete_DT Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_Complete_DT_Equals
    ''-- Description: Sets the where criteria for the column: Trans_Complete_DT, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_Complete_DT_Equals(value As String)
        ' The date is parsed by the current culture; the time part, or midnight if none is given,
        ' is kept.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_Complete_DT_Range
    ''-- Description: Sets the where criteria for the column: Trans_Complete_DT, the corresponding OP is DateRange
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_Complete_DT_Range(StartValue As String, EndValue As String)
        ' Truncation is on by default in the two-argument form.
        SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Trans_Complete_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start adds nothing, whatever the end holds.
        If Not StartValue Is Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' Both ends must parse for a range; otherwise the call falls back to Equals on the
            ' start.
            If IsDate(StartValue) = True AndAlso (IsDate(EndValue) = True) Then
                Dim daq As DataQueryCriteria
                daq = m_DataQuery.NewQueryCriteria
                daq.colname = "Trans_Complete_DT"
                daq.value = CDate(StartValue)
                daq.Endvalue = CDate(EndValue)
                daq.op = DataqueryOps.Between
                daq.TruncDate = TruncDateField
            Else
                ' This is the start-only fallback, with TruncDate as passed in.
                If IsDate(StartValue) = True Then
                    Dim daq As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    daq.colname = "Trans_Complete_DT"
                    daq.value = CDate(StartValue)
                    daq.op = DataqueryOps._Equals
                    daq.TruncDate = TruncDateField
                    daq.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_Complete_DT_DateTrunc
    ''-- Description: Sets the where criteria for the column datetime: Equals and then Date Truncs the table field
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(value As String)
        ' TruncDate is always True here, so a date alone matches the whole day.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            Dim daq As DataQueryCriteria
            daq = m_DataQuery.NewQueryCriteria
            daq.colname = "Trans_Complete_DT"
            daq.value = CDate(value)
            daq.op = DataqueryOps._Equals
            daq.TruncDate = True
            daq.DataType = "DateTime"
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_Complete_DT_GreaterThan
    ''-- Description: Sets the where criteria for the column datetime: GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(value As DateTime)
        ' No parsing or blank test is done; any DateTime adds criteria.
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_Complete_DT_LessThan
    ''-- Description: Sets the where criteria for the column datetime: LessThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_Complete_DT_LessThan(value As DateTime)
        ' This is the strict LessThan, going by the op name; combine it with GreaterThan for a
        ' window.
        m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_Complete_DT_IsNull
    ''-- Description: Sets the where criteria for the column datetime: IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_Complete_DT_IsNotNull
    ''-- Description: Sets the where criteria for the column datetime: NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Trans_UID Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_Equals
    ''-- Description: Sets the where criteria for the column: Trans_UID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_Equals(value As String)
        ' The case-sensitive form, since no True flag is passed.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match, per the True flag.
            m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Unlisted option codes add nothing. A Nothing option behaves as "E".
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Trans_UID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_IN_List
    ''-- Description: Sets the where criteria for the column: Trans_UID, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Trans_UID"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_IsNull
    ''-- Description: Sets the where criteria for the column: Trans_UID, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_IsNull()
        m_DataQuery.AddCriteria("Trans_UID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Trans_UID_IsNotNull
    ''-- Description: Sets the where criteria for the column: Trans_UID, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Trans_UID_IsNotNull()
        m_DataQuery.AddCriteria("Trans_UID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Creat_BY Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_Equals
    ''-- Description: Sets the where criteria for the column: Creat_BY, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        ' Case-sensitive Equals; no True flag is passed.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match on Creat_BY.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Only the listed codes add criteria. Nothing or "" for the option gives
            ' case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_IN_List
    ''-- Description: Sets the where criteria for the column: Creat_BY, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Creat_BY"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_IsNull
    ''-- Description: Sets the where criteria for the column: Creat_BY, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_BY_IsNotNull
    ''-- Description: Sets the where criteria for the column: Creat_BY, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Creat_DT Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_DT_Equals
    ''-- Description: Sets the where criteria for the column: Creat_DT, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' The date is parsed by the current culture, with midnight when no time is given.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_DT_Range
    ''-- Description: Sets the where criteria for the column: Creat_DT, the corresponding OP is DateRange
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form truncates the stored date by default.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start adds nothing, even with a valid end.
        If Not StartValue Is Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' A bad or Nothing end falls back to Equals on the start date.
            If IsDate(StartValue) = True AndAlso (IsDate(EndValue) = True) Then
                Dim daq As DataQueryCriteria
                daq = m_DataQuery.NewQueryCriteria
                daq.colname = "Creat_DT"
                daq.value = CDate(StartValue)
                daq.Endvalue = CDate(EndValue)
                daq.op = DataqueryOps.Between
                daq.TruncDate = TruncDateField
            Else
                ' This is the start-only fallback, with TruncDate as passed in.
                If IsDate(StartValue) = True Then
                    Dim daq As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    daq.colname = "Creat_DT"
                    daq.value = CDate(StartValue)
                    daq.op = DataqueryOps._Equals
                    daq.TruncDate = TruncDateField
                    daq.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_DT_DateTrunc
    ''-- Description: Sets the where criteria for the column datetime: Equals and then Date Truncs the table field
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        ' TruncDate is always set here, so a date alone matches the whole day.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            Dim daq As DataQueryCriteria
            daq = m_DataQuery.NewQueryCriteria
            daq.colname = "Creat_DT"
            daq.value = CDate(value)
            daq.op = DataqueryOps._Equals
            daq.TruncDate = True
            daq.DataType = "DateTime"
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_DT_GreaterThan
    ''-- Description: Sets the where criteria for the column datetime: GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        ' Any DateTime adds criteria; there is no blank test.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_DT_LessThan
    ''-- Description: Sets the where criteria for the column datetime: LessThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        ' Any DateTime adds criteria, including the default value.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_DT_IsNull
    ''-- Description: Sets the where criteria for the column datetime: IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Creat_DT_IsNotNull
    ''-- Description: Sets the where criteria for the column datetime: NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Mod_BY Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_Equals
    ''-- Description: Sets the where criteria for the column: Mod_BY, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        ' Case-sensitive Equals; no True flag is passed.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match on Mod_BY.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Unlisted codes add nothing. A Nothing option gives case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_IN_List
    ''-- Description: Sets the where criteria for the column: Mod_BY, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Mod_BY"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_IsNull
    ''-- Description: Sets the where criteria for the column: Mod_BY, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_BY_IsNotNull
    ''-- Description: Sets the where criteria for the column: Mod_BY, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Mod_DT Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_DT_Equals
    ''-- Description: Sets the where criteria for the column: Mod_DT, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        ' The date is parsed by the current culture; text with no time compares as midnight.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_DT_Range
    ''-- Description: Sets the where criteria for the column: Mod_DT, the corresponding OP is DateRange
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form truncates the stored date by default.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' A blank start adds nothing, even with a valid end.
        If Not StartValue Is Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' Both ends must parse; otherwise the call falls back to Equals on the start.
            If IsDate(StartValue) = True AndAlso (IsDate(EndValue) = True) Then
                Dim daq As DataQueryCriteria
                daq = m_DataQuery.NewQueryCriteria
                daq.colname = "Mod_DT"
                daq.value = CDate(StartValue)
                daq.Endvalue = CDate(EndValue)
                daq.op = DataqueryOps.Between
                daq.TruncDate = TruncDateField
            Else
                ' This is the start-only fallback when the end fails IsDate.
                If IsDate(StartValue) = True Then
                    Dim daq As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    daq.colname = "Mod_DT"
                    daq.value = CDate(StartValue)
                    daq.op = DataqueryOps._Equals
                    daq.TruncDate = TruncDateField
                    daq.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_DT_DateTrunc
    ''-- Description: Sets the where criteria for the column datetime: Equals and then Date Truncs the table field
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        ' TruncDate is always set here, so a date alone matches the whole day.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) = True Then
            Dim daq As DataQueryCriteria
            daq = m_DataQuery.NewQueryCriteria
            daq.colname = "Mod_DT"
            daq.value = CDate(value)
            daq.op = DataqueryOps._Equals
            daq.TruncDate = True
            daq.DataType = "DateTime"
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_DT_GreaterThan
    ''-- Description: Sets the where criteria for the column datetime: GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        ' Any DateTime adds criteria; there is no blank test.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_DT_LessThan
    ''-- Description: Sets the where criteria for the column datetime: LessThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        ' Any DateTime adds criteria, including the default value.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_DT_IsNull
    ''-- Description: Sets the where criteria for the column datetime: IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Mod_DT_IsNotNull
    ''-- Description: Sets the where criteria for the column datetime: NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Activ_YN Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_Equals
    ''-- Description: Sets the where criteria for the column: Activ_YN, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        ' Case-sensitive Equals, so the stored flag must match exactly.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match; "y" also matches a stored "Y".
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Only the listed codes add criteria. A Nothing option gives case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_IN_List
    ''-- Description: Sets the where criteria for the column: Activ_YN, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Activ_YN"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_IsNull
    ''-- Description: Sets the where criteria for the column: Activ_YN, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Activ_YN_IsNotNull
    ''-- Description: Sets the where criteria for the column: Activ_YN, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Cust_Info_TX Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_Equals
    ''-- Description: Sets the where criteria for the column: Cust_Info_TX, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_Equals(value As String)
        ' Case-sensitive Equals on the whole customer text.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match, so part of the customer text is enough.
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Unlisted codes add nothing. A Nothing option gives case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Cust_Info_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_IN_List
    ''-- Description: Sets the where criteria for the column: Cust_Info_TX, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Cust_Info_TX"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_IsNull
    ''-- Description: Sets the where criteria for the column: Cust_Info_TX, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_IsNull()
        m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_Info_TX_IsNotNull
    ''-- Description: Sets the where criteria for the column: Cust_Info_TX, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_Info_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Info_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " ItemNum Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemNum_Equals
    ''-- Description: Sets the where criteria for the column: ItemNum, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemNum_Equals(value As String)
        ' Non-numeric text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' Zero adds nothing, so ItemNum zero cannot be searched with Equals.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("ItemNum", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemNum_GreaterThan
    ''-- Description: Sets the where criteria for the column: ItemNum, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemNum_GreaterThan(value As String)
        ' Zero and negative values still add criteria here.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ItemNum", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemNum_IN_List
    ''-- Description: Sets the where criteria for the column: ItemNum, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "ItemNum"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemNum_IsNull
    ''-- Description: Sets the where criteria for the column: ItemNum, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemNum_IsNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemNum_IsNotNull
    ''-- Description: Sets the where criteria for the column: ItemNum, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " ItemTotal Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemTotal_Equals
    ''-- Description: Sets the where criteria for the column: ItemTotal, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemTotal_Equals(value As String)
        ' Non-numeric text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A zero item total adds nothing, and a value beyond Decimal's range makes CDec throw.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("ItemTotal", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemTotal_GreaterThan
    ''-- Description: Sets the where criteria for the column: ItemTotal, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemTotal_GreaterThan(value As String)
        ' "0" is accepted here and keeps totals above zero.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ItemTotal", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemTotal_IN_List
    ''-- Description: Sets the where criteria for the column: ItemTotal, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemTotal_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "ItemTotal"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemTotal_IsNull
    ''-- Description: Sets the where criteria for the column: ItemTotal, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemTotal_IsNull()
        m_DataQuery.AddCriteria("ItemTotal", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_ItemTotal_IsNotNull
    ''-- Description: Sets the where criteria for the column: ItemTotal, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_ItemTotal_IsNotNull()
        m_DataQuery.AddCriteria("ItemTotal", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " SaleTotal Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_SaleTotal_Equals
    ''-- Description: Sets the where criteria for the column: SaleTotal, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_SaleTotal_Equals(value As String)
        ' Non-numeric text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A zero sale total adds nothing, so zero-total sales cannot be found through Equals.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("SaleTotal", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_SaleTotal_GreaterThan
    ''-- Description: Sets the where criteria for the column: SaleTotal, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_SaleTotal_GreaterThan(value As String)
        ' Zero and negative values still add criteria here.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("SaleTotal", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_SaleTotal_IN_List
    ''-- Description: Sets the where criteria for the column: SaleTotal, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_SaleTotal_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "SaleTotal"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_SaleTotal_IsNull
    ''-- Description: Sets the where criteria for the column: SaleTotal, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_SaleTotal_IsNull()
        m_DataQuery.AddCriteria("SaleTotal", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_SaleTotal_IsNotNull
    ''-- Description: Sets the where criteria for the column: SaleTotal, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_SaleTotal_IsNotNull()
        m_DataQuery.AddCriteria("SaleTotal", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Users_UserID Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Users_UserID_Equals
    ''-- Description: Sets the where criteria for the column: Users_UserID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Users_UserID_Equals(value As String)
        ' Non-numeric text adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A user ID of zero is read as no filter.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Users_UserID_GreaterThan
    ''-- Description: Sets the where criteria for the column: Users_UserID, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Users_UserID_GreaterThan(value As String)
        ' Zero is accepted here, unlike Equals.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Users_UserID_IN_List
    ''-- Description: Sets the where criteria for the column: Users_UserID, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Users_UserID"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Users_UserID_IsNull
    ''-- Description: Sets the where criteria for the column: Users_UserID, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Users_UserID_IsNotNull
    ''-- Description: Sets the where criteria for the column: Users_UserID, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Cust_ID Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_ID_Equals
    ''-- Description: Sets the where criteria for the column: Cust_ID, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_ID_Equals(value As String)
        ' Non-numeric customer IDs add nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' A customer ID of zero adds nothing, so "0" never narrows the search.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_ID_GreaterThan
    ''-- Description: Sets the where criteria for the column: Cust_ID, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
        ' Zero and negative values still add criteria here.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_ID_IN_List
    ''-- Description: Sets the where criteria for the column: Cust_ID, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Cust_ID"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_ID_IsNull
    ''-- Description: Sets the where criteria for the column: Cust_ID, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Cust_ID_IsNotNull
    ''-- Description: Sets the where criteria for the column: Cust_ID, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Card_No_TX Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_Equals
    ''-- Description: Sets the where criteria for the column: Card_No_TX, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_Equals(value As String)
        ' Case-sensitive Equals on the full card text.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match, so a few digits are enough.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Only the listed codes add criteria. A Nothing option gives case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Card_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_IN_List
    ''-- Description: Sets the where criteria for the column: Card_No_TX, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Card_No_TX"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_IsNull
    ''-- Description: Sets the where criteria for the column: Card_No_TX, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_IsNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Card_No_TX_IsNotNull
    ''-- Description: Sets the where criteria for the column: Card_No_TX, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " FullName Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_Equals
    ''-- Description: Sets the where criteria for the column: FullName, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_Equals(value As String)
        ' Case-sensitive Equals on the whole name.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match on FullName.
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Unlisted codes add nothing. A Nothing option gives case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_IN_List
    ''-- Description: Sets the where criteria for the column: FullName, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "FullName"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_IsNull
    ''-- Description: Sets the where criteria for the column: FullName, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_FullName_IsNotNull
    ''-- Description: Sets the where criteria for the column: FullName, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Sale_Sts_CD Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_Equals
    ''-- Description: Sets the where criteria for the column: Sale_Sts_CD, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_Equals(value As String)
        ' Case-sensitive Equals on the status code.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match, so a status code that holds the text as a substring
            ' also matches.
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Only the listed codes add criteria. A Nothing option gives case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Sale_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_IN_List
    ''-- Description: Sets the where criteria for the column: Sale_Sts_CD, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Sale_Sts_CD"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_IsNull
    ''-- Description: Sets the where criteria for the column: Sale_Sts_CD, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Sale_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Sale_Sts_CD_IsNotNull
    ''-- Description: Sets the where criteria for the column: Sale_Sts_CD, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Sale_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " StoreName Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_StoreName_Equals
    ''-- Description: Sets the where criteria for the column: StoreName, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_StoreName_Equals(value As String)
        ' StoreName is handled as a Decimal column, so the text must pass IsNumeric; a store name
        ' in words adds nothing.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' Zero adds nothing, and a value beyond Decimal's range makes CDec throw.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("StoreName", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_StoreName_GreaterThan
    ''-- Description: Sets the where criteria for the column: StoreName, the corresponding OP is GreaterThan
    ''-------------------------------------------------------------------
    Public Sub SetWhere_StoreName_GreaterThan(value As String)
        ' The text must be numeric, and zero is accepted here.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("StoreName", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_StoreName_IN_List
    ''-- Description: Sets the where criteria for the column: StoreName, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_StoreName_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "StoreName"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_StoreName_IsNull
    ''-- Description: Sets the where criteria for the column: StoreName, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_StoreName_IsNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_StoreName_IsNotNull
    ''-- Description: Sets the where criteria for the column: StoreName, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_StoreName_IsNotNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region " Store_Number_TX Criteria Methods "
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_Equals
    ''-- Description: Sets the where criteria for the column: Store_Number_TX, the corresponding OP is Equals
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_Equals(value As String)
        ' Case-sensitive Equals on the store number text, with no numeric test.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_Contains
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_Contains(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Case-insensitive partial match on the store number text.
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_StartsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_EndsWith
    ''-- Description: Use for case insensitive searches
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_EqualsNoCase
    ''-- Description: Use for case insensitive searches where we always want a case insensitive search for
    ''-- Equals Search
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is Equals with the case-insensitive flag.
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''-------------------------------------------------------------------
    ''-- With Case Sensitve or Insenstive Option Parameter
    ''-------------------------------------------------------------------
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX
    ''-- Description: Search with the match option given in QueryOption
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX(value As String, QueryOption As String)
        ' Blank text adds nothing, whatever QueryOption holds.
        If Not value Is Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Unlisted codes add nothing. A Nothing option gives case-sensitive Equals.
            If QueryOption = "C" Then 'CONTAINS
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then 'EQUALS
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'STARTS WITH
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ENDS WITH
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then 'EQUALS No Case
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_IN_List
    ''-- Description: Sets the where criteria for the column: Store_Number_TX, the corresponding OP is IN_List
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            Dim sdqc As DataQueryCriteria = DataQuery.NewQueryCriteria
            sdqc.colname = "Store_Number_TX"
            sdqc.op = DataqueryOps.InQuery
            sdqc.StaticInValues = values
        End If
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_IsNull
    ''-- Description: Sets the where criteria for the column: Store_Number_TX, the corresponding OP is IsNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''-------------------------------------------------------------------
    ''-- Method:      SetWhere_Store_Number_TX_IsNotNull
    ''-- Description: Sets the where criteria for the column: Store_Number_TX, the corresponding OP is NotNull
    ''-------------------------------------------------------------------
    Public Sub SetWhere_Store_Number_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#End Region

End Class
