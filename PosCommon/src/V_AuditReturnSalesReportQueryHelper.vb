Imports System.Xml.Serialization
Imports System
Imports System.Collections.Generic
Imports GalriVik

''' <summary>
''' Builds the filter criteria for the returned-sales audit report. Each SetWhere method adds to
''' m_DataQuery, which comes from BaseQueryHelper. A method is tied to its column only by the string
''' literal it passes, so renaming a method does not change what it filters. Across the class,
''' Nothing or whitespace-only input adds no criterion; it does not raise an error.
''' </summary>
Public Class V_AuditReturnSalesReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Nothing of its own is set up here. Every SetWhere method below writes into m_DataQuery,
    ''' which this class inherits from BaseQueryHelper and does not declare. Nothing in this class
    ''' removes a criterion, so criteria build up across calls on one instance.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub


    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        ' A value of zero, such as "0" or "0.00", adds no filter, so zero means no selection. The
        ' checks must stay in this order: Trim on Nothing would throw, and CDbl throws on
        ' non-numeric text. AndAlso stops at the first False. Input like " 42 " passes IsNumeric
        ' and reaches AddCriteria as 42D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec runs only after the text has proved numeric and non-zero, so it never sees
            ' empty or non-numeric input here. For example "-3" arrives as -3D and "0.5" as 0.5D.
            ' "-0" is dropped, because CDbl gives zero for it.
            Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Unlike Equals, zero is accepted here, so "0" asks for values above zero. The text itself is
    ''' handed to AddCriteria, not a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' Text such as "  7 " passes IsNumeric and is forwarded with its spaces. This method sends
        ' the string itself, where the Equals method sends the CDec result.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' No conversion happens in this method. How the text is read as a Decimal, including
            ' any comma or sign that IsNumeric accepted, is decided after the string reaches
            ' AddCriteria.
            Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' values must not be Nothing: Count is read without a check and would raise
    ''' NullReferenceException. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' The entries of the list are not examined. Blank, repeated or non-numeric strings go into
        ' StaticInValues as given, in the caller's order.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            ' Only colname, op and StaticInValues are set on this criterion. No single value and
            ' no DataType is given, unlike the AddCriteria calls, which pass "Decimal".
            newCriteria.colname = "Sale_Dtl_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' A null test needs no operand; String.Empty only fills the value argument. This always adds a
    ''' criterion, because there is no input to check.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        ' Nothing is checked, so each call adds another criterion. Calling IsNull and then
        ' IsNotNull on the same column leaves both in m_DataQuery, and nothing here replaces the
        ' earlier one.
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' The screening is the same as for Sale_Dtl_ID. "15" becomes 15D with _Equals. "abc" fails
        ' IsNumeric and AndAlso stops there, so CDbl never gets the chance to throw on it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        ' Negative and zero text both pass: "-1" and "0" each add a criterion. Only Nothing, blank
        ' or non-numeric text is skipped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        ' A list that holds only "" still has Count 1. It therefore adds a criterion whose single
        ' In value is an empty string.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Sale_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sale_ID_IsNull()
        ' The "Decimal" type name is passed even though the operand is empty, so it stays the same
        ' as the other Sale_ID criteria.
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' IsNumeric, CDbl and CDec read the text under the current culture. So "1,5" and "1.5" can
        ' convert differently, or one of them can fail IsNumeric, depending on the machine's
        ' number settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Any text that IsNumeric accepts, zero and negatives included, is forwarded untouched
        ' under the column name "Item_ID".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' Count is read first, so an empty list returns with m_DataQuery unchanged and no
        ' criterion object is requested.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Item_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input adds nothing. The untrimmed value is what gets passed, so leading or
    ''' trailing spaces remain part of the match.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase pass a trailing True; plain Equals
            ' does not. That flag is the only difference between Equals and EqualsNoCase.
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
        ' StartsWith receives the raw value. "AB " with a trailing space therefore asks for a
        ' prefix that itself ends in a space; trim it before calling if that is not wanted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
        ' EndsWith keeps leading spaces in the same way: " 01" asks for SKUs that end in a space
        ' followed by "01".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Same column and operator as SetWhere_Sku_TX_Equals; only the trailing True differs.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Maps a short code to one operator: "C" Contains, "E" Equals, "SW" StartsWith, "EW" EndsWith,
    ''' "ENC" Equals with the trailing True. Matching is exact and case-sensitive, so "c" or "sw"
    ''' adds nothing, and so does any unlisted code.
    ''' </summary>
    Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is screened before the option code is read. A blank value adds nothing
        ' whatever QueryOption holds. A valid value with a code such as "C " (with a trailing
        ' space) also adds nothing, because no branch matches it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' VB string = treats Nothing as equal to String.Empty. A Nothing or empty QueryOption
            ' therefore takes the "E" branch: Equals without the trailing True.
            If QueryOption = "C" Then
                ' "C" gives the same call as SetWhere_Sku_TX_Contains, including the trailing
                ' True.
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E" gives the same call as SetWhere_Sku_TX_Equals, with no trailing flag.
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" and "EW" below give the same calls as SetWhere_Sku_TX_StartsWith and
                ' SetWhere_Sku_TX_EndsWith.
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' The exact code "ENC" lands here and gives the same criterion as
                ' SetWhere_Sku_TX_EqualsNoCase.
                Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, since Count is read before anything else. An empty list leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Sku_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            ' The entries are not trimmed, so " A1" and "A1" are two distinct In values.
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sku_TX_IsNull()
        ' String.Empty fills only the value slot. The "String" type name matches what the other
        ' Sku_TX methods pass.
        Me.m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sku_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input is ignored. Any surrounding spaces in a real value are kept in the
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        ' The Contains search uses the raw value. " an", with its leading space, is therefore a
        ' narrower search than "an".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        ' A single non-space character such as "A" is enough to add a StartsWith criterion. There
        ' is no minimum length beyond the text not being blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        ' Nothing is stripped from the end of the value, so an EndsWith search for "son " includes
        ' the final space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        ' The value, operator and column match SetWhere_Name_TX_Equals, so the trailing True is
        ' the only thing that sets this criterion apart.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Sku_TX. A Nothing or empty QueryOption behaves like "E", and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The option codes are tried in the order C, E, SW, EW, ENC, and only the first match
            ' runs. At most one Name_TX criterion is added per call.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' The entries are forwarded as given, so a list such as "Ann", "Ann" keeps both copies as
        ' In values.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Name_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        ' Like the other IsNull methods, this takes no input and adds a criterion on every call.
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero quantity cannot be searched for here, because zero adds no filter. Negative values
    ''' such as "-1" pass the zero check and are filtered as given.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A quantity entered as "3" reaches AddCriteria as 3D. The original text is not kept
            ' once it is converted, unlike in the GreaterThan method.
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' "0" is accepted and asks for quantities above zero. The value is passed as text.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))
        ' The quantities in the list are strings and are not checked with IsNumeric, unlike the
        ' single-value methods for this column. So "two" is passed along unchanged.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Qty_Sold_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        ' No operand is needed; the empty string and "Decimal" only fill the argument slots.
        Me.m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is skipped exactly as for Qty_Sold_NR. Use the GreaterThan or IsNull methods for other
    ''' zero-related selections.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "1.5" passes the zero test and arrives as 1.5D, so fractional values are not
            ' rejected here.
            Me.m_DataQuery.AddCriteria("Calc_Qty_Sold", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Calc_Qty_Sold_GreaterThan(ByVal value As String)
        ' A negative threshold such as "-2" is accepted here, although Equals gives no filter for
        ' zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Calc_Qty_Sold", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Calc_Qty_Sold_IN_List(ByVal values As List(Of String))
        ' The list is accepted whether or not its entries are numeric, and it is handed on without
        ' being converted to Decimal.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Calc_Qty_Sold"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Calc_Qty_Sold_IsNull()
        ' The type name "Decimal" is passed with an empty operand, the same as for every numeric
        ' IsNull method in this class.
        Me.m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Calc_Qty_Sold_IsNotNull()
        Me.m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero adds no filter. The value reaches AddCriteria as a Decimal from CDec, so "7" and "7.0"
    ''' give the same criterion.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns "7" and "7.0" into the same value before it is sent, which the summary
            ' relies on.
            Me.m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' Trim is used only for the blank test and its result is not kept. The forwarded value is
        ' the original string, with any surrounding spaces still in it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query as it was. A list given as Nothing stops at Count before
        ' any criterion is made.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "POS_Sale_Dtl_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
        ' Each call adds one more IsNotNull criterion. Calling it twice adds two identical
        ' criteria.
        Me.m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A Return_ID of zero cannot be selected through this method; it is treated as no selection.
    ''' </summary>
    Public Sub SetWhere_Return_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value arrives here as a non-zero Decimal. "12" gives 12D, and "0012" gives the
            ' same 12D, because CDec drops the leading zeros.
            Me.m_DataQuery.AddCriteria("Return_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Return_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, "0" here does add a criterion, so a GreaterThan filter from zero can be
        ' set for Return_ID.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Return_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Return_ID_IN_List(ByVal values As List(Of String))
        ' Only a non-empty list reaches the criterion setup; Count 0 returns at once.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Return_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Return_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no department chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "3" and "3.0" become the same 3D, so either form selects the same Dept_ID criterion.
            Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The department text is forwarded as the caller typed it, so " 4" and "4" reach
            ' AddCriteria as different strings.
            Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Department IDs in the list are not filtered for zero, unlike Equals. A "0" entry is
            ' kept as an In value.
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Dept_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no category chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Non-numeric text such as "X1" is ignored rather than raising an error, because
            ' IsNumeric fails before CDbl runs.
            Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' "0" is accepted here even though Equals treats it as no category chosen.
            Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' A "0" entry is kept in the list, so the In criterion can include zero even though
            ' Equals cannot select it.
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Category_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The value is passed untrimmed, so "Smith " and "Smith" are different criteria.
    ''' </summary>
    Public Sub SetWhere_CustName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is sent exactly as the caller gave it, so capital letters and inner spaces
            ' all form part of the match.
            Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_CustName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This method does not change case. "Smith" and "smith" are forwarded as different
            ' strings, along with the trailing True.
            Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_CustName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The prefix is passed untrimmed, so "Mc " with a space looks for names whose first
            ' three characters are those, space included.
            Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_CustName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' There is no minimum length: a single letter such as "n" adds an EndsWith criterion.
            Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_CustName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value, operator and column match SetWhere_CustName_Equals; the trailing True is
            ' the only difference.
            Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Sku_TX. Nothing or an empty string selects "E", and an unknown
    ''' code adds nothing without an error.
    ''' </summary>
    Public Sub SetWhere_CustName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' For a value such as "Lee" with QueryOption "SW", the C and E tests fail and the
            ' StartsWith branch adds one criterion, with the trailing True.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("CustName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_CustName_IN_List(ByVal values As List(Of String))
        ' The names are handed on without trimming or case changes, so "lee" and "Lee" are two
        ' separate In values.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "CustName"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_CustName_IsNull()
        Me.m_DataQuery.AddCriteria("CustName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CustName_IsNotNull()
        ' An empty operand and the "String" type fill the arguments; no caller input is involved.
        Me.m_DataQuery.AddCriteria("CustName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no store chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "12" gives 12D. A value of "12abc" fails IsNumeric, so nothing is added and no
            ' exception is raised.
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Negative store numbers and zero both pass here. Only Nothing, blank or non-numeric
            ' text is skipped.
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The store IDs in the list go through without the zero or IsNumeric checks that the
            ' single-value methods apply.
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Store_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no register chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "5" gives 5D under Reg_Num_NR. "-5" also passes, since only zero is treated as no
            ' selection.
            Me.m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The original string is forwarded, so "5.0" and "5" reach AddCriteria as different
            ' texts.
            Me.m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are filled in, and the list reference is the one
            ' the caller passed.
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Reg_Num_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero adds no filter. Non-numeric text such as "A12" fails IsNumeric and is ignored rather
    ''' than raising an error.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "1001" becomes 1001D. Text that IsNumeric accepts but that looks unusual, such as
            ' "1e3", also passes and converts through CDbl and CDec.
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' "0" adds a criterion here, unlike Equals.
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' An empty list adds nothing. A non-empty one is used as given, duplicates included.
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "POS_Sale_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNull()
        Me.m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        ' IsDate must pass before CDate runs, because CDate throws on text it cannot read. This
        ' path goes through AddCriteria and sets no TruncDate flag, unlike the DateTrunc method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' CDate reads the text under the current culture, so a day-first and a month-first
            ' string can give different dates on different machines. A string with no time part
            ' becomes midnight of that day, and that full Date is what is sent.
            Me.m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload defaults TruncDateField to True. Callers get truncation unless they use
        ' the three-argument form and pass False.
        Call SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds at most one criterion for Sale_DT. If both bounds parse as dates, it adds a Range from
    ''' StartValue to EndValue. If only StartValue parses, it adds an Equals on that single date. If
    ''' StartValue is Nothing, blank or not a date, it adds nothing, even when EndValue is a valid
    ''' date.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' This guard runs before any parsing, so a Nothing or blank StartValue ends the call at
        ' once. EndValue gets no such guard; only IsDate below examines it.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' IsDate returns False for Nothing, so a missing EndValue falls through to the
            ' single-date branch below instead of throwing. A start date with an empty end date
            ' filters on that one day, not on everything after it.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                ' Both ends go into one criterion: value holds the start and Endvalue holds the
                ' end. Nothing orders them, so a start later than the end is passed as given.
                Dim newCriteria = m_DataQuery.NewQueryCriteria
                With newCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDateField is copied onto the criterion unchanged. This method does not
                    ' strip the time from either Date itself.
                    .TruncDate = TruncDateField
                End With
                ' Returning here stops the single-date branch below from adding a second criterion
                ' for the same column.
                Return

            End If

            ' This branch is reached only when EndValue did not parse. StartValue is known to be
            ' non-blank at this point, so this IsDate check is what rejects text that is not a
            ' date.
            If IsDate(StartValue) Then
                ' Worked case: StartValue is a valid date and EndValue is "n/a". IsDate("n/a") is
                ' False, the Between branch is skipped, and this Equals on the start date is added
                ' instead.
                Dim MinDataQueryCriteria = m_DataQuery.NewQueryCriteria
                With MinDataQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' DataType "DateTime" matches the type name that the date methods built on
                    ' AddCriteria pass.
                    .DataType = "DateTime"
                End With

            End If

        End If

    End Sub


    ''' <summary>
    ''' Produces the same criterion as the single-date branch of SetWhere_Sale_DT_Range, except that
    ''' TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' Blank or unparseable text adds nothing. A parsed value keeps its time part on value,
            ' and TruncDate is set alongside it.
            Dim newCriteria = m_DataQuery.NewQueryCriteria
            With newCriteria
                .colname = "Sale_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes a Date, not a String, so nothing is parsed or checked and a criterion is always added.
    ''' An unset Date variable is still sent as a filter value.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        ' Calling GreaterThan and LessThan for Sale_DT adds two separate criteria, not one Between
        ' criterion like the Range method.
        Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        ' Like GreaterThan, this takes a Date directly and adds a criterion on every call, without
        ' any check.
        Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    Public Sub SetWhere_Sale_DT_IsNull()
        ' An empty operand with "DateTime" fills the argument slots; no date is parsed.
        Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        ' The text must pass IsDate before CDate runs. A parsed value without a time part is sent
        ' as midnight, and no TruncDate flag is set on this path.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField defaults to True when this two-argument form is used.
        Call SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Sale_DT range: both bounds valid gives a Range, a valid start alone gives
    ''' a single-date Equals, and a blank or invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A StartValue of Nothing, "" or only spaces ends the call here, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' Trace: StartValue and EndValue both parse, so a single Between criterion for
            ' Trans_DT is built below and the method returns before the Equals branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim newCriteria = m_DataQuery.NewQueryCriteria
                With newCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    ' The end date is converted here without any comparison against the start, so
                    ' the caller must give the bounds in order.
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
                ' Returning here keeps the single-date branch below from also running.
                Return

            End If

            ' Reached only when EndValue failed IsDate, for example when it is blank. Then, if the
            ' start parses, one Equals on that date is added.
            If IsDate(StartValue) Then
                Dim MinDataQueryCriteria = m_DataQuery.NewQueryCriteria
                With MinDataQueryCriteria
                    .colname = "Trans_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    ' The caller's TruncDateField applies to this single-date criterion too, not
                    ' only to the Between form.
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            End If

        End If

    End Sub


    ''' <summary>
    ''' TruncDate is always True here, whatever the Range overloads were given.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' Only parsed text reaches this point, so CDate below cannot fail on it. TruncDate is
            ' forced to True.
            Dim newCriteria = m_DataQuery.NewQueryCriteria
            With newCriteria
                .colname = "Trans_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' No validation is done, because the parameter is already a Date. A criterion is always added.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        ' A default Date value passed here is sent like any other, because no check is made.
        Me.m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)
        ' Together with GreaterThan, this gives two open-ended criteria on Trans_DT in place of
        ' one Between criterion.
        Me.m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    Public Sub SetWhere_Trans_DT_IsNull()
        ' Adds a null test on Trans_DT on every call; the empty operand only fills the argument
        ' slot.
        Me.m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)
        ' Equals on the full parsed Date, with its time part and no TruncDate flag, in contrast to
        ' SetWhere_Trans_Complete_DT_DateTrunc.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Trans_Complete_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField defaults to True when this two-argument form is used.
        Call SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Sale_DT range. An end date without a usable start date adds no criterion
    ''' at all.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Trace: StartValue "" with a valid EndValue fails this guard, so nothing is added at all,
        ' as the summary notes.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' IsDate on a Nothing EndValue returns False, so a missing end date falls through to
            ' the single-date branch and does not throw.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim newCriteria = m_DataQuery.NewQueryCriteria
                With newCriteria
                    .colname = "Trans_Complete_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' The flag is passed through from the caller, and it is True by default
                    ' through the two-argument overload.
                    .TruncDate = TruncDateField
                End With
                ' Returning here keeps the single-date branch below from also running.
                Return

            End If

            ' A non-blank StartValue that is not a date fails here, so text such as "soon" adds
            ' nothing and raises no error.
            If IsDate(StartValue) Then
                Dim MinDataQueryCriteria = m_DataQuery.NewQueryCriteria
                With MinDataQueryCriteria
                    .colname = "Trans_Complete_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            End If

        End If

    End Sub


    ''' <summary>
    ''' TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' Built directly on a new criterion rather than through AddCriteria, with DataType set
            ' explicitly to "DateTime".
            Dim newCriteria = m_DataQuery.NewQueryCriteria
            With newCriteria
                .colname = "Trans_Complete_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Always adds a criterion; nothing about the Date value is checked.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As Date)
        ' Every call adds one more GreaterThan criterion. Two calls with different dates leave
        ' both in the query.
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As Date)
        ' No parsing or range check is done; the Date is forwarded as given.
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Trans_Complete_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no user chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "42" gives 42D. As with every numeric Equals in this class, zero and non-numeric
            ' text add nothing.
            Me.m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The untouched string is forwarded, so any leading zeros or spaces it had are still
            ' in it.
            Me.m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
        ' The user IDs in the list are not checked for zero or for being numeric before they go
        ' into StaticInValues.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Users_UserID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Users_UserID_IsNull()
        Me.m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero adds no filter. Users_UserID and User_ID are separate columns, and each has its own set
    ''' of methods.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' This criterion goes to the column "User_ID", not "Users_UserID"; only the literal
            ' passed decides which column is filtered.
            Me.m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' "0" and negative text are accepted; only Nothing, blank or non-numeric text is
            ' skipped.
            Me.m_DataQuery.AddCriteria("User_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "User_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_User_ID_IsNull()
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_User_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank or whitespace-only text adds nothing. A real value, surrounding spaces included, is
    ''' sent unchanged with plain _Equals and no trailing flag.
    ''' </summary>
    Public Sub SetWhere_UserName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_UserName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is sent as typed, and the trailing True is added, as for every Contains
            ' method here.
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_UserName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A single character is enough, so "a" adds a StartsWith criterion for any user name
            ' that begins with it.
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_UserName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_UserName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This gives the same call as SetWhere_UserName_Equals, except for the trailing True.
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Sku_TX. Nothing or an empty string behaves like "E".
    ''' </summary>
    Public Sub SetWhere_UserName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A valid value with the code "sw" in lower case matches no branch, so nothing is
            ' added and no error is raised.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_UserName_IN_List(ByVal values As List(Of String))
        ' The names in the list are forwarded without trimming or case changes.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "UserName"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UserName_IsNull()
        Me.m_DataQuery.AddCriteria("UserName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UserName_IsNotNull()
        Me.m_DataQuery.AddCriteria("UserName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero adds no filter, so a zero Return_POS_Sale_NR cannot be selected here.
    ''' </summary>
    Public Sub SetWhere_Return_POS_Sale_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "1001" becomes 1001D. Zero, blank and non-numeric text all leave the query
            ' unchanged.
            Me.m_DataQuery.AddCriteria("Return_POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Return_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The original text is forwarded, so "1001" and "1001.0" reach AddCriteria as
            ' different strings.
            Me.m_DataQuery.AddCriteria("Return_POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Return_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. Entries are not checked for being numeric, unlike the
        ' single-value methods.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Return_POS_Sale_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Return_POS_Sale_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Return_POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_POS_Sale_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Return_POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The column name is the lower-case literal "returnsaleid". Zero adds no filter.
    ''' </summary>
    Public Sub SetWhere_returnsaleid_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The literal stays in lower case. "77" arrives as 77D, and zero adds nothing.
            Me.m_DataQuery.AddCriteria("returnsaleid", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_returnsaleid_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The text is forwarded unconverted with the "Decimal" type name under "returnsaleid".
            Me.m_DataQuery.AddCriteria("returnsaleid", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_returnsaleid_IN_List(ByVal values As List(Of String))
        ' The column literal here matches the one used by this column's Equals and GreaterThan
        ' methods.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "returnsaleid"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_returnsaleid_IsNull()
        Me.m_DataQuery.AddCriteria("returnsaleid", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_returnsaleid_IsNotNull()
        Me.m_DataQuery.AddCriteria("returnsaleid", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Return_POS_Sale_DT_Equals(ByVal value As String)
        ' A parsed value without a time part is sent as midnight, with no TruncDate flag, unlike
        ' the DateTrunc method for this column.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Return_POS_Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Return_POS_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' TruncDateField defaults to True when this two-argument form is used.
        Call SetWhere_Return_POS_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Sale_DT range. Only one criterion is added, and none if the start is blank
    ''' or not a date.
    ''' </summary>
    Public Sub SetWhere_Return_POS_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' The guard on StartValue comes first. A blank start ends the call even if EndValue is a
        ' valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then

            ' When both values parse, one Between criterion is built and the method returns.
            ' Trace: a valid start and a blank end fail here and go to the Equals branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim newCriteria = m_DataQuery.NewQueryCriteria
                With newCriteria
                    .colname = "Return_POS_Sale_DT"
                    .value = CDate(StartValue)
                    ' The end bound is converted as given, with no check that it falls after the
                    ' start.
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
                ' Returning here keeps the single-date branch below from also running.
                Return

            End If

            ' A start that is not a date fails here, so the method adds nothing without raising an
            ' error.
            If IsDate(StartValue) Then
                Dim MinDataQueryCriteria = m_DataQuery.NewQueryCriteria
                With MinDataQueryCriteria
                    .colname = "Return_POS_Sale_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            End If

        End If

    End Sub


    ''' <summary>
    ''' TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Return_POS_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' Only parsed text reaches this point. TruncDate is forced to True whatever the Range
            ' overloads would have used.
            Dim newCriteria = m_DataQuery.NewQueryCriteria
            With newCriteria
                .colname = "Return_POS_Sale_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Always adds a criterion; nothing about the Date value is checked.
    ''' </summary>
    Public Sub SetWhere_Return_POS_Sale_DT_GreaterThan(ByVal value As Date)
        ' A default Date value passed here is still sent, since nothing is validated.
        Me.m_DataQuery.AddCriteria("Return_POS_Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    Public Sub SetWhere_Return_POS_Sale_DT_LessThan(ByVal value As Date)
        ' Adding both GreaterThan and LessThan leaves two criteria on Return_POS_Sale_DT, not a
        ' single Between.
        Me.m_DataQuery.AddCriteria("Return_POS_Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    Public Sub SetWhere_Return_POS_Sale_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Return_POS_Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_POS_Sale_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Return_POS_Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no register chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Return_Reg_No_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "2" arrives as 2D. Negative numbers pass; only zero counts as no selection.
            Me.m_DataQuery.AddCriteria("Return_Reg_No", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Return_Reg_No_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' "0" is accepted here, and the string is forwarded unconverted.
            Me.m_DataQuery.AddCriteria("Return_Reg_No", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Return_Reg_No_IN_List(ByVal values As List(Of String))
        ' Entries are not checked, so zero or non-numeric register numbers in the list are passed
        ' along.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Return_Reg_No"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Return_Reg_No_IsNull()
        Me.m_DataQuery.AddCriteria("Return_Reg_No", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_Reg_No_IsNotNull()
        Me.m_DataQuery.AddCriteria("Return_Reg_No", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no store chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Return_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "9" becomes 9D under Return_Store_ID, a separate column from Store_ID with its own
            ' methods.
            Me.m_DataQuery.AddCriteria("Return_Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Return_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The text is sent as given, so " 9" and "9" reach AddCriteria as different strings.
            Me.m_DataQuery.AddCriteria("Return_Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Return_Store_ID_IN_List(ByVal values As List(Of String))
        ' Count guards an empty list. The entries themselves are passed on without checks.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Return_Store_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Return_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Return_Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Return_Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is read as "no user chosen" and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Return_User_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "15" arrives as 15D under Return_User_ID, separate from User_ID and Users_UserID.
            Me.m_DataQuery.AddCriteria("Return_User_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Return_User_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Zero and negative values add a criterion here, unlike Equals.
            Me.m_DataQuery.AddCriteria("Return_User_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Return_User_ID_IN_List(ByVal values As List(Of String))
        ' The list is used only when Count is above zero, and its contents are not looked at.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Return_User_ID"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Return_User_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Return_User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_User_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Return_User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input adds nothing. Any other value is sent with its spaces kept, using
    ''' plain _Equals and no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The category text is passed as typed, so " Toys" with a leading space is a narrower
            ' search than "Toys".
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This matches SetWhere_Category_Name_TX_Equals apart from the trailing True.
            Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Sku_TX. An unknown code adds nothing without an error.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' If QueryOption is Nothing, VB string comparison treats it as empty, so the call
            ' takes the "E" branch with plain Equals.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
        ' The category names in the list are forwarded untrimmed, so trailing spaces are kept in
        ' the In values.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Category_Name_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank input adds nothing. Other text is matched with plain _Equals and no trailing flag,
    ''' spaces included.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The department text is passed as typed, with the trailing True that every Contains
            ' method here sends.
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This matches SetWhere_Dept_Name_TX_Equals apart from the trailing True.
            Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Sku_TX. Nothing or an empty string behaves like "E".
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Trace: value "Garden" with QueryOption "EW" skips the C, E and SW tests and adds one
            ' EndsWith criterion with the trailing True.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. Each entry is forwarded unchanged.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Dept_Name_TX"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A zero amount cannot be matched here, because zero adds no filter. Negative amounts such as
    ''' "-5.25" pass and are filtered.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "-5.25" passes the zero test and arrives as -5.25D; "0.00" gives zero for CDbl and
            ' adds nothing.
            Me.m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' "12.50" reaches AddCriteria as the text "12.50", not as a Decimal. "0" asks for amounts
    ''' above zero.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub


    Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As List(Of String))
        ' The amounts in the list are strings and are not checked with IsNumeric, unlike the
        ' single-value methods for this column.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "Dol_Sold_NR"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input is ignored, and a real value is passed with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_AuditType_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The audit type is matched with plain _Equals and no trailing flag. "RTN" and "rtn"
            ' are passed as different values.
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_AuditType_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains receives the raw value along with the trailing True.
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_AuditType_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A one-character prefix is enough to add a criterion; only blank input is ignored.
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_AuditType_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_AuditType_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This gives the same call as SetWhere_AuditType_Equals except for the trailing True.
            Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as SetWhere_Sku_TX. Matching of the code is case-sensitive, so "e" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_AuditType(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is screened before the code is read, so a blank value adds nothing even
            ' with a valid code such as "C".
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("AuditType", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_AuditType_IN_List(ByVal values As List(Of String))
        ' The audit types in the list are forwarded as given, and duplicate entries are kept.
        If values.Count > 0 Then
            Dim newCriteria = DataQuery.NewQueryCriteria
            newCriteria.colname = "AuditType"
            newCriteria.op = GalriVik.DataqueryOps.InQuery
            newCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_AuditType_IsNull()
        Me.m_DataQuery.AddCriteria("AuditType", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_AuditType_IsNotNull()
        ' Adds a not-null test on AuditType on every call; the empty operand only fills the
        ' argument slot.
        Me.m_DataQuery.AddCriteria("AuditType", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
