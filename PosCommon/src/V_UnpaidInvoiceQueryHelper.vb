' Builds up filter criteria for one query, column by column, on the query object that
' GalriVik.BaseQueryHelper exposes to this class as m_DataQuery and DataQuery. Each public method
' first checks its input. It then either returns without touching the query, or adds criteria
' through AddCriteria or through an object obtained from NewQueryCriteria. Numeric columns get
' Equals, GreaterThan, IN-list and null tests; text columns add Contains, StartsWith, EndsWith, a
' flagged equality and a dispatcher keyed by a short option code. Date columns add ranges and
' truncated equality. Every call writes into the same inherited query, so a caller builds one
' filter by making several calls on one instance.
Option Explicit On

Imports System
Imports System.Data.SqlClient
Imports System.collections.generic

Imports GalriVik

''' <summary>
''' The class declares no fields of its own. Every method writes into query state inherited from
''' BaseQueryHelper, so all the calls that make up one filter must go to the same instance.
''' </summary>
Public Class V_UnpaidInvoiceQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' This only forwards to the base constructor. Any setup of m_DataQuery has to happen there,
    ''' because nothing in this class creates it before the SetWhere methods use it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Adds Invoice_ID and Sale_Sale_ID IN-list criteria, marked as one bracketed pair with the Or
    ''' condition when both lists have entries. If either list is empty it contributes nothing, and
    ''' with both empty no criterion is added at all. Both lists must be non-Nothing, because Count
    ''' is read on each without a check and a Nothing list raises a NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List_OR_Sale_Sale_ID_IN_List(ByVal InvoiceIDs As List(Of String), ByVal SaleIDs As List(Of String))

        ' The invoice criterion is created only for a non-empty list, so an empty InvoiceIDs
        ' leaves the Sale_Sale_ID criterion standing alone with no paren flags.
        If InvoiceIDs.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Invoice_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = InvoiceIDs
                ' The paren and Or flags are set only when a second criterion will follow. For
                ' InvoiceIDs {"5","7"} with SaleIDs {"9"}, the invoice criterion gets StartParen
                ' and _Or. With SaleIDs empty, it is a plain IN criterion carrying neither flag.
                If SaleIDs.Count > 0 Then
                    .StartParen = True
                    .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                End If
            End With
        End If
        ' This block mirrors the first one for Sale_Sale_ID. It reads InvoiceIDs.Count again
        ' rather than sharing a local flag, so both blocks reach the same answer about whether the
        ' pair is bracketed.
        If SaleIDs.Count > 0 Then
            With DataQuery.NewQueryCriteria()
                .colname = "Sale_Sale_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = SaleIDs
                ' This check must stay in step with the SaleIDs check in the first block. If the
                ' two conditions drifted apart, a StartParen could be left without its EndParen,
                ' or an EndParen could appear with no opening flag.
                If InvoiceIDs.Count > 0 Then
                    .EndParen = True
                End If
            End With
        End If
    End Sub



    ''' <summary>
    ''' Adds an exact-match criterion on Pymt_ID. Input is skipped silently when it is Nothing,
    ''' blank after trimming, not numeric, or numerically zero, so a caller cannot use this method
    ''' to look for an id of 0.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
        ' Trim is used only for the blank test; the untrimmed string goes on to IsNumeric and the
        ' conversion. The Nothing test must come first, because OrElse stops there and so never
        ' calls Trim on Nothing.
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        ' CDbl makes every spelling of zero count. "0", "0.0" and "-0" all compare equal to 0 and
        ' return here, while "12" passes on and becomes 12D in the next step.
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        ' The value is converted to Decimal before it is handed over, which matches the "Decimal"
        ' type name passed alongside it.
        m_DataQuery.AddCriteria("Pymt_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Adds a Pymt_ID greater-than criterion. Unlike the Equals method, it has no zero test, so "0"
    ''' is accepted and produces a criterion against zero.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        ' The original string is passed here, not a converted Decimal, together with the "Decimal"
        ' type name. For " 15", the leading space is still present in what AddCriteria receives.
        m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' Adds an IN-list criterion on Pymt_ID from the given strings. The list is not checked for
    ''' numeric content, duplicates or Nothing entries; whatever it holds is assigned to
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, so an IN with no members never reaches the query. A Nothing
        ' list throws on Count instead of returning.
        If (values.Count <= 0) Then Return
        ' The criterion is filled in place on the object that NewQueryCriteria returns, and no
        ' AddCriteria call follows. Column, operator and values must therefore all be set inside
        ' this With block.
        With DataQuery.NewQueryCriteria()
            .colname = "Pymt_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' A null test has no operand, so String.Empty goes in the value slot together with the
    ''' column's type name.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' This takes no input and so has no guard. Calling it and the IsNull method on the same
    ''' instance adds both criteria.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Cust_ID filter with the same guards as the other numeric Equals methods. Nothing,
    ''' blank, non-numeric and zero input are all ignored without raising an error.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        ' For "abc", IsNumeric fails and the method returns before reaching CType, which would
        ' throw an InvalidCastException on that text.
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Cust_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than filter on Cust_ID. A negative value such as "-1" passes IsNumeric and is
    ''' forwarded unchanged as a string.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' Builds the Cust_ID IN criterion only when at least one value is supplied. The entries are
    ''' passed as strings and are not converted to Decimal here.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Cust_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Adds a null test on Cust_ID, with an empty placeholder value and the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Invoice_ID filter. Because the zero check uses CDbl, "0.000" is rejected just like
    ''' "0", and only a non-zero numeric string reaches the Decimal conversion.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Invoice_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than filter on Invoice_ID with no zero check. "abc" is dropped by IsNumeric, while
    ''' "10" is forwarded as the string "10".
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Invoice_ID alone. The combined method at the start of the class builds the same
    ''' kind of criterion but pairs it with Sale_Sale_ID under paren and Or flags; this one sets
    ''' neither.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Invoice_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Requests rows whose Invoice_ID is null. Nothing is validated because the method takes no
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Text equality on Ref_Invoice_Sts_CD. Text columns reject only Nothing and whitespace-only
    ''' input, with no format check, so any other string passes through as typed, surrounding spaces
    ''' included.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter. Like StartsWith and EndsWith, it passes True as the fifth AddCriteria
    ''' argument, which the plain Equals call leaves out.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ref_Invoice_Sts_CD_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ref_Invoice_Sts_CD_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' This differs from SetWhere_Ref_Invoice_Sts_CD_Equals only by the trailing True argument to
    ''' AddCriteria, the same flag the pattern-match methods pass.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code. "C" gives contains; "E" or an empty code gives plain
    ''' equality; "SW" gives starts-with; "EW" gives ends-with; "ENC" gives equality with the True
    ''' flag. Any other code, such as "X", adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the option is examined, so a blank value adds nothing
        ' whatever QueryOption holds.
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on the status code column. An empty list returns early, and a Nothing list throws on
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ref_Invoice_Sts_CD"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Ref_Invoice_Sts_CD, passed with the "String" type name rather than "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Invoice_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Invoice_Sts_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ref_Ship_CD. The caller's string is sent as is, so "AB " and "AB" produce
    ''' different criteria even though both pass the blank check.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Substring filter on Ref_Ship_CD. Input "R" is handed over with the Contains operator and the
    ''' True flag; what that matches is decided where the query is built into a statement.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ref_Ship_CD_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ref_Ship_CD_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same criterion as the Ref_Ship_CD Equals method, plus the trailing True argument. That flag
    ''' is the only thing distinguishing the two calls.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatcher as the other text columns. A caller passing "SW" with value "G" gets the
    ''' same criterion that SetWhere_Ref_Ship_CD_StartsWith("G") would add.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        ' Option codes are compared with = against fixed literals, so the first matching branch
        ' wins and at most one criterion is added per call.
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ref_Ship_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list for Ref_Ship_CD. The list is assigned to StaticInValues as received, and its entries
    ''' are not trimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ref_Ship_CD"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test for Ref_Ship_CD with an empty value and the "String" type name; it takes no input,
    ''' so it always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Ship_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Ship_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Ship_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ref_Terms_ID. "7" becomes 7D after passing the numeric and non-zero checks,
    ''' while "" and "0" are both ignored.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        ' IsNumeric is tested before CDbl, and OrElse stops at the first True, so CDbl is never
        ' called on text it cannot convert.
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Ref_Terms_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Ref_Terms_ID. "0" is accepted here and forwarded as the string "0" with the
    ''' GREATERTHAN operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Ref_Terms_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Ref_Terms_ID. Because the values stay as strings, an entry like "abc" is not
    ''' rejected here the way the Equals method would reject it.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ref_Terms_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Ref_Terms_ID using the "Decimal" type name and an empty value.
    ''' </summary>
    Public Sub SetWhere_Ref_Terms_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ref_Terms_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Terms_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact text match on Terms_Name_TX. A value of "   " is trimmed only for the emptiness test
    ''' and then rejected, while "Net 30" is sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Terms_Name_TX with the True flag. Whitespace inside the value is kept, so
    ''' "Net  30" with two spaces is a different search from "Net 30".
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Starts-with filter on Terms_Name_TX. For input "Net", the value and the Startswith operator
    ''' are passed together with the True flag.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Terms_Name_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Terms_Name_TX equality carrying the True flag, otherwise identical to the Equals method
    ''' above it.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Codes outside C, E, SW, EW and ENC fall through every branch. Because the method is a Sub, a
    ''' caller cannot tell that no criterion was added.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Terms_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Terms_Name_TX. Names are passed as the caller supplied them, and an empty list
    ''' leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Terms_Name_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Terms_Name_TX. It takes no argument, so it cannot be skipped the way the
    ''' value-based methods can.
    ''' </summary>
    Public Sub SetWhere_Terms_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Terms_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Terms_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Cust_PO_TX. Purchase order text is treated as a string, so "00123" and "123"
    ''' produce different criteria.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Cust_PO_TX. Any non-blank fragment is accepted, including a single
    ''' character, which can make the filter very broad.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Cust_PO_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Cust_PO_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Cust_PO_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Cust_PO_TX. For example, SetWhere_Cust_PO_TX("PO-1", "EW") adds an EndsWith
    ''' criterion with the True flag, and the "E" code would add plain equality instead.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Cust_PO_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Cust_PO_TX. Duplicate entries are not removed before the list is assigned.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Cust_PO_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Cust_PO_TX. The empty string is only a placeholder, since null tests carry no
    ''' comparison value.
    ''' </summary>
    Public Sub SetWhere_Cust_PO_TX_IsNull()
        m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Cust_PO_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cust_PO_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Store_ID filter. A value like "3.5" passes IsNumeric and the zero test and is
    ''' converted to 3.5D, since nothing here requires a whole number.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Store_ID. The string is forwarded without conversion, so the "Decimal" type
    ''' name is the only type information that accompanies it.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Store_ID. It returns early for an empty list and otherwise hands the strings to
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Store_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Store_ID with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on the invoice number text, which is separate from the numeric Invoice_ID.
    ''' Leading zeros and spaces are kept, because the value is not converted.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on InvoiceNo_TX. A partial number such as "104" is passed with the Contains
    ''' operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Starts-with filter on InvoiceNo_TX. Useful with a prefix shared by a run of numbers, since
    ''' the text is not parsed as a number.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for InvoiceNo_TX. A blank value returns before the option is read, so
    ''' SetWhere_InvoiceNo_TX("", "C") adds nothing.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on InvoiceNo_TX. The values are strings, matching the text type of this column.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "InvoiceNo_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on InvoiceNo_TX with an empty placeholder and the "String" type name.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Invoice_DT match on the parsed DateTime, time part included. Input is skipped when it
    ''' is blank or when Information.IsDate cannot read it as a date. No TruncDate setting is
    ''' applied, unlike in the DateTrunc method.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        ' IsDate guards the CType below. A string it rejects, such as "tomorrow", would otherwise
        ' make the DateTime conversion throw.
        If Not Information.IsDate(value) Then Return
        ' The parsed value is passed with the "DateTime" type name. Any time part in the string is
        ' part of what gets compared.
        m_DataQuery.AddCriteria("Invoice_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Two-argument form that always passes True for TruncDateField. A caller who wants the time
    ''' part respected must use the three-argument overload with False.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Adds one Invoice_DT criterion from a start string and an end string. If both are parseable,
    ''' it adds a BETWEEN criterion with value and Endvalue. If only the start is parseable, it adds
    ''' an equality criterion on the start. If the start is blank or unparseable, it adds nothing,
    ''' even when the end is a valid date.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is guarded against Nothing. EndValue may be Nothing; IsDate reports
        ' Nothing as not a date, which sends the call to the start-only branch.
        If ((StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Return
        ' The start and end are not compared with each other. A start later than the end is passed
        ' into the BETWEEN criterion as given.
        If (Information.IsDate(StartValue) AndAlso Information.IsDate(EndValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Invoice_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf (Information.IsDate(StartValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Invoice_DT"
                .value = CType(StartValue, DateTime)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Equality on Invoice_DT with TruncDate forced to True. This is the same criterion the
    ''' start-only branch of the range method builds when TruncDateField is True.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        ' Built through NewQueryCriteria rather than AddCriteria because the TruncDate flag has to
        ' be set on the criterion object itself.
        With m_DataQuery.NewQueryCriteria()
            .colname = "Invoice_DT"
            .value = CType(value, DateTime)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Takes a DateTime, so no parsing or blank check is needed. A default DateTime value is
    ''' forwarded like any other.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' Less-than on Invoice_DT. Combined with GreaterThan on the same instance, it adds two
    ''' separate criteria rather than a single BETWEEN.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Null test on Invoice_DT. The value slot is String.Empty even though the type name is
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_IsNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Invoice_DT_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Ship_DT match. IsDate and the CType conversion both read the string under the current
    ''' culture's date rules, so the same text can parse differently on machines with different
    ''' settings.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        m_DataQuery.AddCriteria("Ship_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Ship_DT range that always truncates. It delegates to the three-argument overload with True.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Ship_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Ship_DT range with the same three outcomes as the other date ranges: BETWEEN for two valid
    ''' dates, start-only equality when only the start is valid, and no criterion otherwise.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If ((StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Return
        ' Both IsDate tests are evaluated again in the ElseIf. With a valid start and an end of
        ' "n/a", the first test fails and the second succeeds, giving equality on the start.
        If (Information.IsDate(StartValue) AndAlso Information.IsDate(EndValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Ship_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf (Information.IsDate(StartValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Ship_DT"
                .value = CType(StartValue, DateTime)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Ship_DT. Unlike SetWhere_Ship_DT_Equals, it sets TruncDate on the
    ''' criterion, so the choice between the two methods decides whether the time part takes part.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        With m_DataQuery.NewQueryCriteria()
            .colname = "Ship_DT"
            .value = CType(value, DateTime)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Greater-than on Ship_DT with no validation, because the parameter is already a DateTime.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub
    Public Sub SetWhere_Ship_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Null test on Ship_DT; it always adds a criterion when called.
    ''' </summary>
    Public Sub SetWhere_Ship_DT_IsNull()
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_DT_IsNotNull()
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Due_DT match on the parsed DateTime; the guards are the same as for the other date
    ''' Equals methods.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        m_DataQuery.AddCriteria("Due_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Convenience overload that fixes TruncDateField at True for Due_DT ranges.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Due_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Due_DT range with an explicit truncation choice. TruncDateField is copied onto whichever
    ''' criterion gets built, BETWEEN or equality.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or whitespace start ends the method here, so the end value alone never
        ' produces a Due_DT criterion.
        If ((StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Return
        If (Information.IsDate(StartValue) AndAlso Information.IsDate(EndValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Due_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf (Information.IsDate(StartValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Due_DT"
                .value = CType(StartValue, DateTime)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Due_DT. An unparseable value returns before NewQueryCriteria is
    ''' called, so no half-filled criterion object is requested.
    ''' </summary>
    Public Sub SetWhere_Due_DT_DateTrunc(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        With m_DataQuery.NewQueryCriteria()
            .colname = "Due_DT"
            .value = CType(value, DateTime)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Greater-than on Due_DT with the DateTime passed straight through. Combining it with the
    ''' LessThan method adds two independent criteria.
    ''' </summary>
    Public Sub SetWhere_Due_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub
    Public Sub SetWhere_Due_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Null test on Due_DT with the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Due_DT_IsNull()
        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Due_DT_IsNotNull()
        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Creat_DT match. The string must pass IsDate, and the converted DateTime, time part
    ''' included, is what gets compared.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Two-argument Creat_DT range; it always passes True for truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Creat_DT range. It follows the same branch rules as the other date ranges, and
    ''' TruncDateField is applied to whichever criterion gets built.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If ((StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Return
        ' When both strings parse, the start and end go into value and Endvalue of one BETWEEN
        ' criterion, in the order given.
        If (Information.IsDate(StartValue) AndAlso Information.IsDate(EndValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf (Information.IsDate(StartValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CType(StartValue, DateTime)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Creat_DT. TruncDate is always True here, whatever the caller's range
    ''' preferences are.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        With m_DataQuery.NewQueryCriteria()
            .colname = "Creat_DT"
            .value = CType(value, DateTime)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Greater-than on Creat_DT; it takes a DateTime, so there is nothing to parse.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY. The stored text is compared to the caller's untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on Creat_BY with the True flag. Any non-blank fragment is accepted.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Creat_BY. "ENC" selects the flagged equality; "E" or an empty code selects
    ''' the unflagged one.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Creat_BY. The list entries are not checked for blank strings, so "" inside a
    ''' non-empty list is passed along.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Creat_BY"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact Mod_DT match; an unparseable string is ignored rather than raising an error.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Mod_DT range. A valid start with an unparseable end yields equality on the start instead of
    ''' a range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If ((StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim)) Then Return
        If (Information.IsDate(StartValue) AndAlso Information.IsDate(EndValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CType(StartValue, DateTime)
                .Endvalue = CType(EndValue, DateTime)
                .op = DataqueryOps.BETWEEN
                .TruncDate = TruncDateField
            End With
        ElseIf (Information.IsDate(StartValue)) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CType(StartValue, DateTime)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Mod_DT, built directly on the criterion object so that TruncDate can
    ''' be set to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not Information.IsDate(value) Then Return
        With m_DataQuery.NewQueryCriteria()
            .colname = "Mod_DT"
            .value = CType(value, DateTime)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub
    ''' <summary>
    ''' Greater-than on Mod_DT with the DateTime forwarded unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY; blank input is skipped, and any other text is forwarded as typed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Mod_BY. For example, value "adm" with code "C" adds a Contains criterion with
    ''' the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Mod_BY. An empty list returns early and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Mod_BY"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as ordinary text. Contains, StartsWith and the IN-list are offered for
    ''' it like for any other string column, and nothing limits the value to a particular set.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Activ_YN. With value "Y" and an empty code, it adds plain equality, just as
    ''' SetWhere_Activ_YN_Equals("Y") would.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Activ_YN. A list such as {"Y","N"} is passed through as two strings.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Activ_YN"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Bill_To_Name_TX. The guards are the same as for every text column: only
    ''' Nothing and whitespace-only values are dropped.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on the bill-to name, sent with the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Bill_To_Name_TX; an unrecognized code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Bill_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Bill_To_Name_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Bill_To_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Bill_To_Address_ID. Zero and non-numeric input are skipped; "18" becomes 18D.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Bill_To_Address_ID. The string is forwarded unchanged, and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Bill_To_Address_ID, with the values kept as strings.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Bill_To_Address_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Bill_To_Address_ID with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Bill_To_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ship_To_Name_TX; spaces around the value are kept in what is sent.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ship_To_Name_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ship_To_Name_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Name_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Name_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ship_To_Name_TX. It adds at most one criterion per call, chosen by the first
    ''' code that matches.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Ship_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ship_To_Name_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Ship_To_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_To_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ship_To_Address_ID. The CDbl zero test means "0.0" is skipped just like "0".
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Ship_To_Address_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Ship_To_Address_ID with no zero check.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Ship_To_Address_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Ship_To_Address_ID.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ship_To_Address_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Ship_To_Address_ID.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_To_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on the Status text column. Status is treated as a plain string, with no list of
    ''' allowed values checked here.
    ''' </summary>
    Public Sub SetWhere_Status_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Status_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Status_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Status_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Status. "EW" with value "ed" adds an EndsWith criterion carrying the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Status. Several status strings can be matched in one criterion instead of
    ''' repeated Equals calls.
    ''' </summary>
    Public Sub SetWhere_Status_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Status"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Status.
    ''' </summary>
    Public Sub SetWhere_Status_IsNull()
        m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Status_IsNotNull()
        m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ship_To_Address_TX. The full address text has to match the caller's string as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on the ship-to address. A fragment such as a street name is sent with the
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ship_To_Address_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Address_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Address_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ship_To_Address_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Ship_To_Address_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ship_To_Address_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Ship_To_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_To_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ship_To_City_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ship_To_City_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ship_To_City_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ship_To_City_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ship_To_City_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ship_To_City_TX. The "SW" code is useful for a city prefix; a blank city
    ''' returns before any code is read.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Ship_To_City_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ship_To_City_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Ship_To_City_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_City_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_To_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_City_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ship_To_State_TX. A two-letter code with a trailing space is sent with that
    ''' space included.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ship_To_State_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ship_To_State_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ship_To_State_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ship_To_State_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ship_To_State_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Ship_To_State_TX. A list of state codes becomes a single IN criterion.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ship_To_State_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Ship_To_State_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_State_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_To_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_State_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ship_To_Zip_TX. Zip codes are text, so "02134" keeps its leading zero.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ship_To_Zip_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Starts-with on Ship_To_Zip_TX. A prefix such as "021" is sent with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Zip_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Zip_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ship_To_Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Ship_To_Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ship_To_Zip_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Ship_To_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_Zip_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_To_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Zip_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Ship_To_Country_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Ship_To_Country_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Ship_To_Country_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Country_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Ship_To_Country_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Ship_To_Country_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Ship_To_Country_TX.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Ship_To_Country_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Ship_To_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_Country_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Ship_To_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Country_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Bill_To_Address_TX, the text counterpart of Bill_To_Address_ID.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Bill_To_Address_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Bill_To_Address_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Address_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Address_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Bill_To_Address_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on Bill_To_Address_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Bill_To_Address_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Bill_To_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Address_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Bill_To_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Address_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Bill_To_City_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Bill_To_City_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Bill_To_City_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Bill_To_City_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Bill_To_City_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Bill_To_City_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Bill_To_City_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Bill_To_City_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Bill_To_City_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_City_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Bill_To_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_City_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Bill_To_State_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Bill_To_State_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Bill_To_State_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Bill_To_State_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Bill_To_State_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Bill_To_State_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Bill_To_State_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Bill_To_State_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Bill_To_State_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_State_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Bill_To_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_State_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Bill_To_Zip_TX. As with the ship-to zip, no numeric conversion happens, so
    ''' leading zeros survive.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Bill_To_Zip_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Bill_To_Zip_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Zip_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Zip_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Bill_To_Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Bill_To_Zip_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Bill_To_Zip_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Bill_To_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Bill_To_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Bill_To_Country_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Bill_To_Country_TX_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Bill_To_Country_TX_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Country_TX_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Bill_To_Country_TX_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for Bill_To_Country_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    Public Sub SetWhere_Bill_To_Country_TX_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Bill_To_Country_TX"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    Public Sub SetWhere_Bill_To_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Country_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Bill_To_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Country_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on FullName. The whole name string must equal the caller's value as passed.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains filter on FullName. A surname fragment is sent with the True flag.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
    End Sub
    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatcher for FullName. "SW" with value "Jo" adds a StartsWith criterion, while "ENC" adds
    ''' equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (QueryOption = "C") Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
        ElseIf (((QueryOption = "E") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
        ElseIf (QueryOption = "EW") Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf (((QueryOption = "ENC") OrElse (QueryOption = String.Empty))) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN-list on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "FullName"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Sale_ID with the numeric guards. "0" and non-numeric text are dropped, and
    ''' "250" becomes 250D.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Sale_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Sale_ID, forwarded as the original string.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Sale_ID. Unlike the combined method at the start of the class, this adds a single
    ''' criterion with no paren or Or flags.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Sale_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Sale_ID.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub


    ''' <summary>
    ''' Exact match on Sale_Sale_ID. Criteria added here are separate from the bracketed pair built
    ''' by the combined Invoice_ID/Sale_Sale_ID method.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Sale_Sale_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Sale_Sale_ID; the zero value is accepted here.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Sale_Sale_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Sale_Sale_ID alone. Call this instead of the combined method when no Or pairing
    ''' with Invoice_ID is wanted.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Sale_Sale_ID"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Sale_Sale_ID.
    ''' </summary>
    Public Sub SetWhere_Sale_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Sale_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Sale_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Sale_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on invoice_total_nr. Because zero input is skipped, this method cannot filter
    ''' for a total of exactly zero; "12.50" is converted to 12.50D.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("invoice_total_nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on invoice_total_nr. "0" is allowed here, and a value such as "99.99" is
    ''' forwarded as that string.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("invoice_total_nr", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on invoice_total_nr. The amounts stay as strings and are not normalized, so "5" and
    ''' "5.00" remain different entries.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "invoice_total_nr"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on invoice_total_nr.
    ''' </summary>
    Public Sub SetWhere_invoice_total_nr_IsNull()
        m_DataQuery.AddCriteria("invoice_total_nr", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_invoice_total_nr_IsNotNull()
        m_DataQuery.AddCriteria("invoice_total_nr", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Payments_NR. Zero input is skipped like in every numeric Equals method, so a
    ''' zero amount has to be reached another way, for instance through the IN-list.
    ''' </summary>
    Public Sub SetWhere_Payments_NR_Equals(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If (Not IsNumeric(value) OrElse CDbl(value) = 0) Then Return
        m_DataQuery.AddCriteria("Payments_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Greater-than on Payments_NR. Passing "0" asks for values above zero with the GREATERTHAN
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Payments_NR_GreaterThan(ByVal value As String)
        If ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim)) Then Return
        If Not IsNumeric(value) Then Return
        m_DataQuery.AddCriteria("Payments_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' IN-list on Payments_NR. The entries are not checked, so a zero amount can be included here
    ''' even though the Equals method rejects it.
    ''' </summary>
    Public Sub SetWhere_Payments_NR_IN_List(ByVal values As List(Of String))
        If (values.Count <= 0) Then Return
        With DataQuery.NewQueryCriteria()
            .colname = "Payments_NR"
            .op = DataqueryOps.InQuery
            .StaticInValues = values
        End With
    End Sub
    ''' <summary>
    ''' Null test on Payments_NR, using an empty placeholder value and the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Payments_NR_IsNull()
        m_DataQuery.AddCriteria("Payments_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub
    Public Sub SetWhere_Payments_NR_IsNotNull()
        m_DataQuery.AddCriteria("Payments_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

End Class
