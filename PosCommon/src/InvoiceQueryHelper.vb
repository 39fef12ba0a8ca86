' Builds the WHERE filters for invoice searches by adding criteria to the query held in
' m_DataQuery, with one public method per column and comparison. Simple comparisons go through
' m_DataQuery.AddCriteria, which takes a column name, a value, a data type name, an operator and
' sometimes a trailing True flag. IN lists, date ranges and subquery filters work differently:
' they take a criteria object from NewQueryCriteria and set its fields. Subquery filters also
' append their inner WHERE terms to that object's NameSubQueryCriteria list. Most methods add
' nothing when their input is blank, non-numeric, zero or not a date, so an unset input needs no
' check before the call. Each call that passes its checks adds exactly one top-level criterion,
' and the methods share no state besides the inherited query.
Imports System.Globalization
Imports GalriVik

Partial Public Class InvoiceQueryHelper
    Inherits BaseQueryHelper

#Region " Public Methods "

    'Table InvoiceDtl
    Sub SetWhere_Invoice_ID_IN_SKUorUPC(ByVal UPC As String)
        ' Adds an Invoice_ID IN (subquery) filter that keeps invoices having an active detail line
        ' whose item carries the given UPC text. The subquery joins UPC to Invoice_Dtl on Item_ID,
        ' and both terms below are appended to its inner conditions. The criteria object from
        ' NewQueryCriteria is never passed anywhere else, so the filter takes effect only through
        ' that object. No blank check is made, so an empty string still adds the filter.
        Dim tempCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        tempCriteria.colname = "Invoice_ID"
        tempCriteria.op = DataqueryOps.InQuery
        tempCriteria.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl INNER JOIN UPC ON UPC.Item_ID = Invoice_Dtl.Item_ID"

        Dim subtempCriteria As DataQueryCriteria = New DataQueryCriteria()
        ' The column is qualified with its table name because this subquery reads two joined
        ' tables.
        subtempCriteria.colname = "UPC.UPC_TX"
        subtempCriteria.op = DataqueryOps._Equals
        subtempCriteria.value = UPC
        tempCriteria.NameSubQueryCriteria.Add(subtempCriteria)

        Dim subtempCriteria1 As DataQueryCriteria = New DataQueryCriteria()
        ' Restricts matches to active detail lines. The Invoice_Dtl prefix keeps the name from
        ' resolving against the joined UPC table.
        subtempCriteria1.colname = "Invoice_Dtl.Activ_YN"
        subtempCriteria1.op = DataqueryOps._Equals
        subtempCriteria1.value = "Y"
        tempCriteria.NameSubQueryCriteria.Add(subtempCriteria1)

    End Sub

    'Table InvoiceDtl
    Sub SetWhere_Invoice_ID_IN_ItemID(ByVal ItemID As Decimal)
        ' Same shape as the UPC filter but without the join: it keeps invoices that have an active
        ' Invoice_Dtl line for the item. ItemID is a Decimal and is not range-checked, so zero
        ' still adds the filter.
        Dim tempCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
        tempCriteria.colname = "Invoice_ID"
        tempCriteria.op = DataqueryOps.InQuery
        tempCriteria.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

        Dim subtempCriteria As DataQueryCriteria = New DataQueryCriteria()
        ' Left unqualified because this subquery reads a single table.
        subtempCriteria.colname = "Item_ID"
        subtempCriteria.op = DataqueryOps._Equals
        subtempCriteria.value = ItemID
        tempCriteria.NameSubQueryCriteria.Add(subtempCriteria)

        Dim subtempCriteria1 As DataQueryCriteria = New DataQueryCriteria()
        subtempCriteria1.colname = "Invoice_Dtl.Activ_YN"
        subtempCriteria1.op = DataqueryOps._Equals
        subtempCriteria1.value = "Y"
        tempCriteria.NameSubQueryCriteria.Add(subtempCriteria1)
    End Sub

    'Table InvoiceDtl
    Sub SetWhere_Invoice_ID_IN_SerialNum(ByVal SerialNum As String)

        ' In Visual Basic a Nothing string compares equal to String.Empty, so both Nothing and ""
        ' skip the filter. Whitespace such as " " is not trimmed and still adds it.
        If SerialNum <> String.Empty Then

            Dim tempCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            tempCriteria.colname = "Invoice_ID"
            tempCriteria.op = DataqueryOps.InQuery
            tempCriteria.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

            ' Unlike the item and UPC filters, no Activ_YN term is added here, so detail lines
            ' with this serial match whether they are active or not.
            Dim subtempCriteria As DataQueryCriteria = New DataQueryCriteria()
            subtempCriteria.colname = "Serial_TX"
            subtempCriteria.op = DataqueryOps._Equals
            subtempCriteria.value = SerialNum
            tempCriteria.NameSubQueryCriteria.Add(subtempCriteria)

        End If

    End Sub

    'Table Cust_Group
    Sub SetWhere_Invoice_ID_IN_CustGroup(ByVal CustGroup_ID As Integer)

        ' Zero or negative group IDs add nothing. This filter restricts Cust_ID rather than
        ' Invoice_ID: it keeps invoices whose customer is linked to the group by an active
        ' Cust_Group row.
        If CustGroup_ID > 0 Then
            Dim tempCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            tempCriteria.colname = "Cust_ID"
            tempCriteria.op = DataqueryOps.InQuery
            tempCriteria.NamedSubQuery = "Select Cust_ID from Cust_Group "

            Dim subtempCriteria As DataQueryCriteria = New DataQueryCriteria()
            subtempCriteria.colname = "Ref_Cust_Group_ID"
            subtempCriteria.value = CustGroup_ID
            subtempCriteria.op = DataqueryOps._Equals
            tempCriteria.NameSubQueryCriteria.Add(subtempCriteria)

            Dim subtempCriteria1 As DataQueryCriteria = New DataQueryCriteria()
            subtempCriteria1.colname = "Activ_YN"
            subtempCriteria1.value = "Y"
            subtempCriteria1.op = DataqueryOps._Equals
            ' This is the only subquery term shown that sets its joining condition explicitly to
            ' And; the other second terms leave DataQueryCriteriaCondition at its default.
            subtempCriteria1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            tempCriteria.NameSubQueryCriteria.Add(subtempCriteria1)

        End If

    End Sub

    'Table InvoiceDtl
    Sub SetWhere_Invoice_ID_IN_Custom1(ByVal Custom As String)

        ' The same Nothing-equals-empty rule applies here. Custom1_TX is matched on any detail
        ' line, active or not.
        If Custom <> String.Empty Then

            Dim tempCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            tempCriteria.colname = "Invoice_ID"
            tempCriteria.op = DataqueryOps.InQuery
            tempCriteria.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

            Dim subtempCriteria As DataQueryCriteria = New DataQueryCriteria()
            subtempCriteria.colname = "Custom1_TX"
            subtempCriteria.op = DataqueryOps._Equals
            subtempCriteria.value = Custom
            tempCriteria.NameSubQueryCriteria.Add(subtempCriteria)

        End If

    End Sub

    'Table InvoiceDtl
    Sub SetWhere_Item_ID_IN_Option_Value_ID(ByVal Option_Value_ID As Integer)

        ' Non-positive IDs add nothing. The subquery text looks for invoices with a detail line
        ' whose item appears in Item_Options with this option value. The text stops right after
        ' "where " inside an inner select, leaving its parenthesis open for the terms below.
        If Option_Value_ID > 0 Then

            Dim tempCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            tempCriteria.colname = "Invoice_ID"
            tempCriteria.op = DataqueryOps.InQuery
            tempCriteria.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl where Item_ID in (Select Item_ID from Item_Options where "

            Dim subtempCriteria As DataQueryCriteria = New DataQueryCriteria()
            ' This is the first term placed after the open inner select, so it filters
            ' Item_Options rows.
            subtempCriteria.colname = "Options_Value_ID"
            subtempCriteria.op = DataqueryOps._Equals
            subtempCriteria.value = Option_Value_ID
            tempCriteria.NameSubQueryCriteria.Add(subtempCriteria)

            Dim subtempCriteria1 As DataQueryCriteria = New DataQueryCriteria()
            subtempCriteria1.colname = "Activ_YN"
            subtempCriteria1.op = DataqueryOps._Equals
            subtempCriteria1.value = "Y"
            ' EndParen on the last term closes the parenthesis opened in the subquery text.
            ' Without it, the inner select would be left unbalanced. It must stay on whichever
            ' term is added last.
            subtempCriteria1.EndParen = True
            tempCriteria.NameSubQueryCriteria.Add(subtempCriteria1)

        End If

    End Sub

    ''' <summary>
    ''' Each value is parsed as a decimal with the invariant culture, and only values that parse are
    ''' joined into the list text. For example, {"12", "x", "1,000"} gives "12, 1000", because
    ''' NumberStyles.Number accepts the thousands separator and "x" is dropped. If no value parses,
    ''' NamedSubQuery is set to NULL, which matches no row.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List2(ByVal values As List(Of String))
        ' An empty list adds no criterion at all, while a non-empty list with no parsable values
        ' still adds one that matches nothing. A Nothing list throws on Count. Unlike the other
        ' IN-list methods, the numbers go into NamedSubQuery as literal text instead of
        ' StaticInValues.
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Sale_ID"
            criteria.op = DataqueryOps.InQuery
            Dim str As String = String.Empty

            For Each item As String In values
                Dim number As Decimal
                If Decimal.TryParse(item, NumberStyles.Number, CultureInfo.InvariantCulture, number) Then
                    If str <> String.Empty Then
                        str &= ", "
                    End If
                    ' Decimal keeps the scale it was parsed with, so "12.50" is written back as
                    ' "12.50". NumberStyles.Number also accepts a sign and surrounding spaces, so
                    ' " -3 " becomes "-3". As a result, only digits, a sign and a decimal point
                    ' reach the list text.
                    str &= number.ToString(CultureInfo.InvariantCulture)
                End If
            Next
            If str = String.Empty Then str = "NULL"
            criteria.NamedSubQuery = str
        End If
    End Sub

    ''' <summary>
    ''' The only NOT IN filter here. It keeps the usual guard (an empty list adds nothing), and the
    ''' status codes go into StaticInValues as given, without validation.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Not_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Invoice_Sts_CD"
            criteria.op = DataqueryOps.NotInQuery
            criteria.StaticInValues = values
        End If
    End Sub


    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        ' Blank, non-numeric and zero inputs add no filter, so "0" and "0.00" both mean no
        ' Invoice_ID restriction. AndAlso short-circuits, so CDbl only sees text that IsNumeric
        ' accepted. The value is passed on converted to Decimal.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals version, zero is allowed here, so "0" yields Invoice_ID > 0. The value
        ' is passed as the original string with "Decimal" as its declared type, not converted with
        ' CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' This is the IN-list pattern every column here repeats. The caller's strings go to
    ''' StaticInValues unparsed and in their original order. An empty list adds nothing, and a
    ''' Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Invoice_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Invoice_ID_IsNull()
        ' IsNull and IsNotNull take no operand, so String.Empty fills the value slot while the
        ' data type name is still supplied.
        Me.m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Same guard as the Invoice_ID equals filter: blank, non-numeric or zero text adds
        ' nothing, and the value is passed as a Decimal.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Zero passes here, and the untouched string is handed over with the "Decimal" type name.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Empty lists add nothing; otherwise the customer IDs go to StaticInValues as strings.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Cust_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Ref_Invoice_Sts_CD_Equals(ByVal value As String)
        ' Only Nothing and whitespace-only values are skipped. The value itself is passed
        ' untrimmed, so " A" is compared with its leading space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to
            ' AddCriteria, while plain Equals omits it. EqualsNoCase differs from Equals only by
            ' that argument.
            Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Creates a where clause for value being equal to, starts with, or end with etc the passed string
    ''' </summary>
    ''' <param name="value">The string value to pass to the where clause
    ''' </param>
    ''' <param name="QueryOption">The string  value with possible values of:
    '''         C - contains
    '''         E - Equal To
    '''         ENC - Equal To and is not case sensitive
    '''         SW - Starts With
    '''         EW - Ends With 
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Invoice_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or whitespace-only value adds nothing. QueryOption is matched exactly, so "c"
        ' or "sw" fall through every branch and add no filter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list rule: empty adds nothing, and the codes are passed as given.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Invoice_Sts_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNull()
        ' The "String" type name is still supplied even though no value is compared.
        Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Ref_Ship_CD_Equals(ByVal value As String)
        ' Same text guard as the status code filters: the value is sent untrimmed and
        ' "String"-typed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is passed as in every non-exact text match in this class.
            Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Creates a where clause for value being equal to, starts with, or end with etc the passed string
    ''' </summary>
    ''' <param name="value">The string value to pass to the where clause
    ''' </param>
    ''' <param name="QueryOption">The string  value with possible values of:
    '''         C - contains
    '''         E - Equal To
    '''         ENC - Equal To and is not case sensitive
    '''         SW - Starts With
    '''         EW - Ends With 
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        ' Same dispatch as the status code version. "E", empty or Nothing produce the plain equals
        ' filter, "ENC" produces the flagged one, and any unlisted option adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shipping codes in a non-empty list go to StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Ship_CD"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Ref_Terms_ID_Equals(ByVal value As String)
        ' Numeric guard again: text that is blank, not numeric or zero is ignored, and "7" becomes
        ' the Decimal 7.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Ref_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Terms_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike the equals version, this one allows zero and negative numbers, and it passes
            ' the string itself.
            Me.m_DataQuery.AddCriteria("Ref_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list leaves the terms unrestricted; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Terms_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Terms_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Terms_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Cust_PO_TX_Equals(ByVal value As String)
        ' A purchase order text filter. Only blank input is skipped, so " " adds nothing but " X"
        ' is matched with its space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains passes True like the other partial matches.
            Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Creates a where clause for value being equal to, starts with, or end with etc the passed string
    ''' </summary>
    ''' <param name="value">The string value to pass to the where clause
    ''' </param>
    ''' <param name="QueryOption">The string  value with possible values of:
    '''         C - contains
    '''         E - Equal To
    '''         ENC - Equal To and is not case sensitive
    '''         SW - Starts With
    '''         EW - Ends With 
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Cust_PO_TX(ByVal value As String, ByVal QueryOption As String)
        ' Same option rules: "E", empty or Nothing give the plain equals filter, "C", "SW", "EW"
        ' and "ENC" give the flagged ones, and other options add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The purchase order texts go to StaticInValues unchanged when the list is non-empty.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Cust_PO_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_PO_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Store IDs follow the numeric equals rules: zero means no store restriction.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' A zero value passes here and yields Store_ID > 0.
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            criteria.colname = "Store_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        ' IsDate and CDate read the text using the current culture's date settings, so the same
        ' string can parse differently under other regional settings. No TruncDate is set, so the
        ' whole DateTime value is compared; that value is midnight when the text has no time part.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always truncates, by passing True as TruncDateField.
        Me.SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank StartValue adds nothing, even when EndValue is a valid date. When
        ' both values parse, one Between criterion is built. When only the start parses (EndValue
        ' blank, Nothing or not a date), the method falls back to an equals match on the start
        ' alone instead of an open-ended range. A StartValue that is not a date adds nothing.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Invoice_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                ' TruncDateField is passed through in both branches; only the three-argument
                ' overload lets a caller turn it off.
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Invoice_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub


    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)
        ' Same as SetWhere_Invoice_DT_Equals except that TruncDate is always True, which is the
        ' same setting the two-argument range overload uses.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Invoice_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub

    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As Date)
        ' Takes a Date directly, so there is no parsing or blank check. A default Date passed as
        ' Nothing still adds the filter, using Date.MinValue.
        Me.m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Invoice_DT_LessThan(ByVal value As Date)
        ' As with GreaterThan, the Date is passed unchecked, with "DateTime" as its type name.
        Me.m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Invoice_DT_IsNull()
        ' The DateTime type name accompanies the empty value, as in the other null checks.
        Me.m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)
        ' Same culture-dependent parsing as the Invoice_DT equals filter, and likewise no
        ' TruncDate.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Ship_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, matching the Invoice_DT range overload.
        Me.SetWhere_Ship_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same rules as the Invoice_DT range: a blank start adds nothing, both dates give Between,
        ' and a start date alone gives an equals match.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Ship_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.Between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                criteria.colname = "Ship_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

#End Region

End Class
