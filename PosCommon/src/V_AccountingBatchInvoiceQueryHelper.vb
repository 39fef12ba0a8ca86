''' <summary>
''' Summary for Where Clause Operations for all properties of V_AccountingBatchInvoice</summary>
Public Class V_AccountingBatchInvoiceQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Where Clause Operations for Invoice_ID(Decimal)"

    ''' <summary>
    ''' Sets a "Invoice_ID equals criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>

    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        ' A value is skipped when it is null, blank, not numeric, or numeric zero. For example
        ' "12" filters on 12, while "0", "0.00", "  " and "abc" add nothing. The trim is only
        ' for this emptiness check.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
                                            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDbl accepts numbers that Decimal cannot hold, so "1E30" passes the check above
            ' but CDec throws an OverflowException here.
            Me.m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is accepted, so "0" filters on Invoice_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The original string is passed on, not the CDec result, so surrounding spaces
            ' reach the criterion as typed.
            Me.m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count is read before any other check. An empty list
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Invoice_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' This always adds the criterion, since there is no input to check.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Invoice_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clause Operations for Accounting_Link_ID(String)"

    ''' <summary>
    ''' Sets a "Accounting_Link_ID equals criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' Only blank input is rejected. The value is passed untrimmed, so " ab " is matched
        ' with its spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Sets a "Accounting_Link_ID contains criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is the same flag that the EqualsNoCase method passes on its
            ' own, and StartsWith and EndsWith pass it as well.
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Sets a "Accounting_Link_ID starts with criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Sets a "Accounting_Link_ID ends with criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Sets a "Accounting_Link_ID equals criteria condition. This ignores the case of the passed in value.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from Equals only by the trailing True argument.
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Sets a Accounting_Link_ID criteria condition. This allows you to specify the type of query when you do not know it.
    ''' </summary>
    ''' <param name="QueryOption">
    ''' Use one of the following to query by:
    ''' 'C' -- Contains
    ''' 'E' or string.Empty -- Equals
    ''' 'SW' -- Starts With
    ''' 'EW' -- Ends With
    ''' 'ENC' or string.Empty -- Equals No Case
    ''' </param>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, Optional ByVal QueryOption As String = " ")
        ' Blank input is skipped before QueryOption is looked at, so no option can add a
        ' criterion for an empty value.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return

        ' The branches are tested in order, and the codes must match exactly.
        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or Trim(QueryOption) = String.Empty Then
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' An empty QueryOption is already taken by the Equals branch above, so only the
            ' literal "ENC" reaches this call.
            Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, DataqueryOps._Equals, True)

        End If
    End Sub


    ''' <summary>
    ''' values must not be Nothing, because Count is read first. An empty list adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Accounting_Link_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clause Operations for Cust_ID(Decimal)"

    ''' <summary>
    ''' Sets a "Cust_ID equals criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' This follows the same rules as Invoice_ID Equals: zero, blank and non-numeric input
        ' add nothing, and CDec can overflow on large values that CDbl accepts.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
             IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the string is passed on unconverted.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Cust_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clause Operations for House_Charge_Pymt_ID(Decimal)"

    ''' <summary>
    ''' Sets a "House_Charge_Pymt_ID equals criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_House_Charge_Pymt_ID_Equals(ByVal value As String)
        ' Zero, blank and non-numeric input add nothing. A value outside the Decimal range
        ' throws in CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
             IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("House_Charge_Pymt_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the string is passed on unconverted.
    ''' </summary>
    Public Sub SetWhere_House_Charge_Pymt_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("House_Charge_Pymt_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_House_Charge_Pymt_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "House_Charge_Pymt_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_House_Charge_Pymt_ID_IsNull()
        Me.m_DataQuery.AddCriteria("House_Charge_Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_House_Charge_Pymt_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("House_Charge_Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Where Clause Operations for House_Pymt_Sale_Dtl_ID(Decimal)"

    ''' <summary>
    ''' Sets a "House_Pymt_Sale_Dtl_ID equals criteria condition.
    ''' </summary>
    ''' <param name="value">String argument if value is null or empty no criteria is generated </param>
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_Equals(ByVal value As String)
        ' Zero, blank and non-numeric input add nothing. A value outside the Decimal range
        ' throws in CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the string is passed on unconverted.
    ''' </summary>
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "House_Pymt_Sale_Dtl_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_House_Pymt_Sale_Dtl_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("House_Pymt_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
