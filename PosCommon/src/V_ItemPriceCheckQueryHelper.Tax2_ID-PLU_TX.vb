' Turns caller-supplied filter text into query criteria, with one public method per column and
' comparison kind, each appending to the shared m_DataQuery field used throughout the class. Calls
' accumulate: every method that passes its guards adds one criterion through AddCriteria, so
' criteria are added in call order and calling a method twice adds two criteria. Text filters skip
' Nothing, empty or all-blank input, and numeric filters also skip non-numeric text, so callers
' can pass raw input fields and a blank field simply adds no filter. The IN_List methods take a
' list of strings and fill a DataQueryCriteria object from DataQuery.NewQueryCriteria instead of
' calling AddCriteria.
Imports GalriVik

Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' No input is taken, so the null test on Tax2_ID is added unconditionally; calling this
    ''' together with SetWhere_Tax2_ID_IsNotNull adds both criteria, and nothing here prevents that.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax2_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Adds an exact match on Tax3_ID only for numeric, nonzero text; for example "12.5" is
    ''' converted to the Decimal 12.5 before it is passed, while "0", "0.00" or "abc" return without
    ''' adding anything, so zero cannot be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
        ' Nothing is tested first because calling Trim on it would throw; OrElse stops before Trim
        ' in that case, and Trim is used only for this blank test.
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' OrElse keeps CDbl from running on text that IsNumeric rejects, where the conversion
        ' would throw an InvalidCastException.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Return
        End If

        ' The value is converted with CDec here, whereas the GreaterThan method for the same
        ' column passes the original string.
        m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, zero is accepted here: "0" adds a Tax3_ID greater-than-0
    ''' criterion, and a negative number such as "-2" is accepted too.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsNumeric(value) Then
            Return
        End If

        ' The string itself, not a converted number, goes to AddCriteria, with "Decimal" given as
        ' the type name beside it.
        m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Fills a new DataQueryCriteria with the column name, the InQuery operator and the caller's
    ''' list; the strings are not checked for being numeric, and AddCriteria is not called.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' values must not be Nothing, because Count is read before any other check; an empty list
        ' returns at once.
        If values.Count <= 0 Then
            Return
        End If
        ' The criteria object comes from the shared DataQuery.NewQueryCriteria call, not from the
        ' m_DataQuery instance the other methods use.
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Tax3_ID"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Like the Tax2 null tests, these take no argument and pass "Decimal" as the type name,
    ''' matching the Equals and GreaterThan methods for this column.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The untrimmed value is passed on, so "  Can " is sent with its spaces; only the blank test
    ''' uses Trim. No fifth argument is passed, unlike the EqualsNoCase variant.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; only the plain Equals methods leave it out.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Deposit_Item_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Deposit_Item_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same operator as the Equals method above, with the only difference being the extra True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" or an empty code exact match, "SW"
    ''' starts with, "EW" ends with, and "ENC" the same _Equals as "E" but with the True argument. A
    ''' code not listed adds nothing.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same list-filling pattern as the Tax3_ID list method; each string is kept as given,
    ''' blank entries included.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Deposit_Item_Name_TX"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Passes "String" as the type name, which is how the text columns differ from the numeric ones
    ''' in their null tests.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Deposit_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Trace: "-3" is numeric and nonzero, so the Decimal -3 is added as an exact Inventory_Qty_NR
    ''' match; "0" returns, so a zero quantity cannot be searched this way.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' The zero test runs on the Double value, so "0", "0.0" and "-0" all count as zero and
        ' return.
        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Return
        End If

        m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "5" adds an Inventory_Qty_NR greater-than criterion with the text "5", not a number; "0" is
    ''' allowed here though it is skipped by the Equals method.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsNumeric(value) Then
            Return
        End If

        m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Entries are not checked for being numeric, so a list holding "abc" is still stored in the
    ''' criteria object.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Inventory_Qty_NR"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    ''' <summary>
    ''' No input check, so each call adds another null test on Inventory_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Trace: "2.50" passes IsNumeric, CDbl gives 2.5, which is nonzero, and CDec(value) passes 2.5
    ''' as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Return
        End If

        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' A negative limit such as "-1" is accepted, since only IsNumeric is checked; the raw text
    ''' goes to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsNumeric(value) Then
            Return
        End If

        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' values must be a non-Nothing list; Count is read before anything else.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Average_Margin_Cost_NR"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    Public Sub SetWhere_Average_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Average_Margin_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same guards as the other numeric Equals methods: blank, non-numeric and zero text each
    ''' return without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Return
        End If

        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Passes the original string, so "  7" reaches AddCriteria with its leading spaces; IsNumeric
    ''' accepts the surrounding blanks.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If Not IsNumeric(value) Then
            Return
        End If

        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' The list is stored as strings even though this column is filtered as "Decimal" elsewhere in
    ''' the file.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Catalog_Margin_Cost_NR"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Any nonblank text passes the guard, so "Yes" or "X" is sent as-is; nothing limits the value
    ''' to particular letters.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' A Contains match on this column can be met by any row whose text holds the given substring
    ''' anywhere.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Same dispatch as the Deposit_Item_Name_TX method: an empty or Nothing code gives the exact
    ''' match without the True argument, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A list such as {"Y", "N"} is stored unchanged; duplicates and blank entries are not removed.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Discontinued_YN"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    ''' <summary>
    ''' No input is taken; paired with the IsNotNull method below, both criteria would be added.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match without the fifth argument; use the EqualsNoCase method or the "ENC" code to add
    ''' the True argument.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' For example, value "Y" with code "C" adds a Contains criterion with True; the same value
    ''' with code "E" adds _Equals without it.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An empty list returns before a criteria object is created; a list of Nothing throws on
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "TransmitToScale_YN"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The guard checks only for blank text; the value is not trimmed or upper-cased before it is
    ''' sent.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Codes are compared as given, so each code must match one of the listed strings exactly to
    ''' add a criterion.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Fills the object's column name, operator and list in that order; the list is the one the
    ''' caller passed.
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "CalculateQtyFromPrice_YN"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Blank input such as "   " returns without adding a criterion, so an empty form field leaves
    ''' this column unfiltered.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Trace: value "N" with code "EW" skips the "C", "E" and "SW" tests and adds an EndsWith
    ''' criterion with True.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the other IN_List methods, for this column.
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then
            Return
        End If
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "SendSpecialPrices_YN"
        qc.op = DataqueryOps.InQuery
        qc.StaticInValues = values
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The PLU text is sent untrimmed, so a value with stray spaces must match the stored text
    ''' including those spaces.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Substring search on PLU_TX; for example "40" would be sent as a Contains criterion with the
    ''' True argument.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Trace: value "400" with code "SW" passes the blank test, fails the "C" and "E" tests, and
    ''' adds a StartsWith criterion with True; code "" adds an exact _Equals without it.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse
                [String].IsNullOrEmpty(value.Trim) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached by the "ENC" code; it gives the same criterion as
            ' SetWhere_PLU_TX_EqualsNoCase.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
End Class
