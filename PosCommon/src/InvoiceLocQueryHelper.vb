' Builds the filter part of an invoice query by adding criteria to the query object inherited from
' BaseQueryHelper, with one SetWhere_ method for each column and comparison. Scalar filters call
' m_DataQuery.AddCriteria with a column name, a value, a data-type name and an operator. List,
' subquery and date-range filters instead take a criterion from NewQueryCriteria, set its fields
' and never pass it on, so they rely on that call having attached it to the query. Most methods
' skip blank, non-numeric or non-date text, so callers can hand over raw input and only filled
' values narrow the result.
Imports GalriVik

Partial Public Class InvoiceLocQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Keeps invoices that have an active detail line whose item carries this UPC text, using
    ''' Invoice_ID IN a subquery that joins Invoice_Dtl to UPC on Item_ID. The sub-criteria use
    ''' table-qualified column names because the join puts both tables in scope. There is no blank
    ''' check here, so an empty UPC still adds the filter.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_SKUorUPC(ByVal UPC As String)
        Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        SubQuery.colname = "Invoice_ID"
        SubQuery.op = DataqueryOps.InQuery
        SubQuery.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl INNER JOIN UPC ON UPC.Item_ID = Invoice_Dtl.Item_ID"

        Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
        subcriteria.colname = "UPC.UPC_TX"
        subcriteria.op = DataqueryOps._Equals
        subcriteria.value = UPC
        ' Sub-criteria go into NameSubQueryCriteria, so they limit the subquery's detail rows and
        ' not the outer invoice rows.
        SubQuery.NameSubQueryCriteria.Add(subcriteria)

        ' A fresh object is created rather than the old one edited, because the first criterion is
        ' already held in the list by reference; changing it in place would alter that entry.
        subcriteria = New GalriVik.DataQueryCriteria()
        subcriteria.colname = "Invoice_Dtl.Activ_YN"
        subcriteria.op = DataqueryOps._Equals
        ' Activ_YN = 'Y' ignores inactive detail lines, so an invoice whose only matching line is
        ' inactive is left out.
        subcriteria.value = "Y"
        SubQuery.NameSubQueryCriteria.Add(subcriteria)
    End Sub

    ''' <summary>
    ''' Same shape as the UPC filter, but it matches Item_ID directly on Invoice_Dtl with no join.
    ''' ItemID is not checked, so 0 still adds a filter for Item_ID = 0.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_ItemID(ByVal ItemID As Decimal)
        Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
        SubQuery.colname = "Invoice_ID"
        SubQuery.op = DataqueryOps.InQuery
        SubQuery.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

        Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
        subcriteria.colname = "Item_ID"
        subcriteria.op = DataqueryOps._Equals
        subcriteria.value = ItemID
        SubQuery.NameSubQueryCriteria.Add(subcriteria)

        subcriteria = New GalriVik.DataQueryCriteria()
        subcriteria.colname = "Invoice_Dtl.Activ_YN"
        subcriteria.op = DataqueryOps._Equals
        subcriteria.value = "Y"
        SubQuery.NameSubQueryCriteria.Add(subcriteria)
    End Sub

    ''' <summary>
    ''' Keeps invoices with a detail line whose Serial_TX equals SerialNum exactly. VB's string
    ''' '&lt;&gt;' treats Nothing as equal to an empty string, so both Nothing and "" skip the
    ''' filter, while whitespace-only text is not trimmed and does add one. No Activ_YN condition is
    ''' added, so inactive detail lines also match.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_SerialNum(ByVal SerialNum As String)
        If SerialNum <> "" Then

            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Invoice_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

            Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Serial_TX"
            subcriteria.op = DataqueryOps._Equals
            subcriteria.value = SerialNum
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

        End If
    End Sub

    ''' <summary>
    ''' Substring form of the serial filter: for example, 'AB1' matches a line whose Serial_TX is
    ''' 'XAB12'. Nothing or "" adds nothing, as in the exact form.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_SerialNum_Contains(ByVal SerialNum As String)
        If SerialNum <> "" Then

            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Invoice_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

            Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Serial_TX"
            subcriteria.op = DataqueryOps.Contains
            subcriteria.value = SerialNum
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

        End If
    End Sub


    ''' <summary>
    ''' The outer column here is Cust_ID, not Invoice_ID: rows are kept when their customer appears
    ''' in Cust_Group with this Ref_Cust_Group_ID and Activ_YN = 'Y'. A group id of zero or less
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_CustGroup(ByVal CustGroup_ID As Integer)
        If CustGroup_ID > 0 Then

            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Cust_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.NamedSubQuery = "Select Cust_ID from Cust_Group "

            Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Ref_Cust_Group_ID"
            subcriteria.value = CustGroup_ID
            subcriteria.op = DataqueryOps._Equals
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

            subcriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Activ_YN"
            subcriteria.value = "Y"
            subcriteria.op = DataqueryOps._Equals
            ' This second sub-criterion sets its joining condition to And explicitly, so a
            ' customer must meet both the group and the active condition.
            subcriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

        End If
    End Sub


    ''' <summary>
    ''' Exact match on Invoice_Dtl.Custom1_TX through the same Invoice_ID IN subquery. Nothing or ""
    ''' skips it, and, as with the serial filters, no Activ_YN condition applies.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_Custom1(ByVal Custom As String)
        If Custom <> "" Then

            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Invoice_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

            Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Custom1_TX"
            subcriteria.op = DataqueryOps._Equals
            subcriteria.value = Custom
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

        End If
    End Sub

    ''' <summary>
    ''' Substring form of the Custom1_TX filter, with the same empty-input rule.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_Custom1_Contains(ByVal Custom As String)
        If Custom <> "" Then

            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Invoice_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl"

            Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Custom1_TX"
            subcriteria.op = DataqueryOps.Contains
            subcriteria.value = Custom
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

        End If
    End Sub

    ''' <summary>
    ''' Keeps invoices that have a detail line whose item is listed in Item_Options for this option
    ''' value. The subquery text opens a second IN ( and ends in 'where ', so the sub-criteria
    ''' complete that inner query, and the last one sets EndParen to close the parenthesis the text
    ''' opened. Keep the Activ_YN criterion last, or move EndParen with it, or the parentheses in
    ''' the final SQL no longer match.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Option_Value_ID(ByVal Option_Value_ID As Integer)
        If Option_Value_ID > 0 Then

            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Invoice_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.NamedSubQuery = "Select Invoice_ID from Invoice_Dtl where Item_ID in (Select Item_ID from Item_Options where "

            Dim subcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Options_Value_ID"
            subcriteria.op = DataqueryOps._Equals
            subcriteria.value = Option_Value_ID
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

            subcriteria = New GalriVik.DataQueryCriteria()
            subcriteria.colname = "Activ_YN"
            subcriteria.op = DataqueryOps._Equals
            subcriteria.value = "Y"
            subcriteria.EndParen = True
            SubQuery.NameSubQueryCriteria.Add(subcriteria)

        End If
    End Sub


    ''' <summary>
    ''' Excludes rows whose status code is in values, using the list as fixed NOT IN values instead
    ''' of a subquery. An empty list adds nothing, so nothing is excluded. values must not be
    ''' Nothing, because Count is read first.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Not_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Ref_Invoice_Sts_CD"
            SubQuery.op = DataqueryOps.NotInQuery
            SubQuery.StaticInValues = values
        End If
    End Sub





    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        ' The value counts only if it is non-blank, numeric and not zero, so '0' or '0.00' means
        ' no filter. For example, '42' adds Invoice_ID = 42 as a Decimal, while 'abc' or '' is
        ' ignored. The Nothing test comes first because AndAlso stops there, before value.Trim
        ' could throw.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, this accepts zero, so '0' adds Invoice_ID > 0. The original string is
        ' passed rather than a CDec result, with 'Decimal' as its type name.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Fixed IN list on Invoice_ID. An empty list adds nothing, and values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Invoice_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and matches rows whose Invoice_ID has no value.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guards as the Invoice_ID Equals filter: zero, blank or non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so '0' yields Cust_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Fixed IN list on Cust_ID. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Cust_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the status code. Only the blank check uses Trim; the untrimmed value is
    ''' passed on, so ' A ' is compared with its spaces. No fifth argument is passed, and that is
    ''' the only difference from the EqualsNoCase variant.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The Contains, StartsWith, EndsWith and EqualsNoCase variants all pass True as the last
    ''' AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses among the five string comparisons by a short option code, so one caller can drive
    ''' every match mode.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        '~C = Contains
        '~E = Equals
        '~SW = Starts With
        '~EW = Ends With
        '~ENC = Equals No Case
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Codes are compared exactly as written. For example, 'SW' adds a StartsWith test,
            ' while an unlisted code such as 'X' adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed IN list on the status code. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Ref_Invoice_Sts_CD"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Ref_Ship_CD filters follow the status-code pattern: blank input is skipped, the
    ''' untrimmed value is passed, and every variant except Equals adds a trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same codes and branch order as SetWhere_Ref_Invoice_Sts_CD: empty or Nothing gives Equals,
    ''' and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        '~C = Contains
        '~E = Equals
        '~SW = Starts With
        '~EW = Ends With
        '~ENC = Equals No Case
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed IN list on Ref_Ship_CD. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Ref_Ship_CD"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Ship_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same numeric rules as Invoice_ID: zero means no filter here, though GreaterThan
    ''' accepts zero.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Terms_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Terms_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Fixed IN list on Ref_Terms_ID. An empty list adds nothing, and values must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Ref_Terms_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Terms_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Terms_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Cust_PO_TX string filters use the same guards as the code columns above: blank input is
    ''' skipped and the text is not trimmed before use.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option-code dispatch as the other string columns: empty or Nothing gives Equals, and
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX(ByVal value As String, ByVal QueryOption As String)
        '~C = Contains
        '~E = Equals
        '~SW = Starts With
        '~EW = Ends With
        '~ENC = Equals No Case
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed IN list on Cust_PO_TX. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Cust_PO_TX"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cust_PO_TX_IsNull()
        m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_PO_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Store_ID uses the numeric id rules: '0' or non-numeric text adds no Equals filter.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Fixed IN list on Store_ID. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim SubQuery As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            SubQuery.colname = "Store_ID"
            SubQuery.op = DataqueryOps.InQuery
            SubQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The text must pass IsDate, and CDate then parses it under the current culture's date rules.
    ''' The comparison is Equals on the full DateTime and does not set the TruncDate flag that
    ''' SetWhere_Invoice_DT_DateTrunc sets.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form, the same as passing True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether any filter is added: a blank, Nothing or unparsable start adds
    ''' nothing, even when EndValue is a valid date. With both dates parsable, one Between criterion
    ''' holds the start in value and the end in Endvalue. With only the start parsable, because the
    ''' end is blank or invalid, it falls back to Equals on the start alone. For example, a valid
    ''' start with an empty end filters to that single date.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        '~This sub assumes that the StartValue should be "greater than or equal to", and
        '~the EndValue should be "less than or equal to"
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' IsDate(Nothing) is False, so a Nothing EndValue goes to the ElseIf branch instead of
            ' throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' This criterion is only set up here and never passed to AddCriteria, so Between
                ' and TruncDate reach the query only through the object NewQueryCriteria returned.
                Dim aCriteria = m_DataQuery.NewQueryCriteria
                aCriteria.colname = "Invoice_DT"
                aCriteria.value = CDate(StartValue)
                aCriteria.Endvalue = CDate(EndValue)
                aCriteria.op = DataqueryOps.Between
                aCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim aCriteria = m_DataQuery.NewQueryCriteria
                aCriteria.colname = "Invoice_DT"
                aCriteria.value = CDate(StartValue)
                aCriteria.op = DataqueryOps._Equals
                aCriteria.TruncDate = TruncDateField
                aCriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equals on Invoice_DT with TruncDate always True, under the same input rules as
    ''' SetWhere_Invoice_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim aCriteria = m_DataQuery.NewQueryCriteria
            aCriteria.colname = "Invoice_DT"
            aCriteria.value = CDate(value)
            aCriteria.op = DataqueryOps._Equals
            aCriteria.TruncDate = True
            aCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, not text, so there is no validation: any value, including the default
    ''' DateTime, adds a strict greater-than test.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict less-than, so a row exactly at the given instant is left out.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Takes no input and matches rows whose Invoice_DT has no value.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_IsNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_DT_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same parsing and full-DateTime Equals as the Invoice_DT version, applied to Ship_DT.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Ship_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Calls the three-argument Ship_DT range overload with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Ship_DT_Range(StartValue, EndValue, True)
    End Sub

End Class
