' Adds filter conditions on item columns to the query object m_DataQuery, which the class uses
' without declaring it here; each setter makes at most one AddCriteria call on it. Numeric columns
' get Equals, GreaterThan, IsNull and IsNotNull setters, and text columns also get Contains,
' StartsWith, EndsWith, EqualsNoCase and a setter that picks the test from an option code. Setters
' that take a value check it first and return without doing anything when it is unusable, so
' callers can pass raw input. Each successful call adds one more criterion, and nothing here
' removes or replaces one.
Option Explicit On

Imports System.Xml.XPath
Imports GalriVik
Imports System.Collections.Generic

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Adds an equality test on Tax1_ID only when the value is a usable nonzero number. Otherwise
    ''' it returns quietly and leaves the query unchanged, so an empty search field means no filter
    ''' on this column.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(value As String)
        ' AndAlso short-circuits left to right, so Trim is never called on Nothing and CDbl only
        ' runs on text that IsNumeric accepted. Traces: " " trims to empty and stops; "abc" fails
        ' IsNumeric; "0.00" passes IsNumeric, but CDbl gives 0, so nothing is added; "7" gets
        ' through.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the text into a Decimal, so the criterion value matches the "Decimal"
            ' type tag: "7" is added as 7D.
            m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, this one has no zero check, so "0" still adds the criterion
    ''' Tax1_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The value goes on as the original string rather than through CDec, so the "Decimal"
            ' tag is all that tells AddCriteria its type.
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax1_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Tax1_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes no input and has no guard, so every call passes a null test on Tax1_ID to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the null test; combined with an Equals or GreaterThan setter on the same column,
    ''' it narrows the same query further.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Tax2_ID keeps the Tax1_ID rules: blank, non-numeric or zero text adds nothing, and accepted
    ''' text is sent as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers, such as "-3", and passes the text through unconverted.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax2_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Tax2_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Each call adds another null test; repeated calls are not merged here.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax2_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same validation as the other tax Equals setters; "3.0" passes because CDbl gives 3, and it
    ''' is added as 3D.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text is checked only with IsNumeric, so a value such as "1e2" that IsNumeric accepts is
    ''' sent as written, not as 100.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax3_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Tax3_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' No value is needed; the column name, the type tag and the operator define the test.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax3_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Tax4_ID equality; the zero rule means a request for 0 leaves Tax4_ID unfiltered.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax4_ID greater-than; for numeric text, even "0", the only outcome is one added criterion.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax4_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Tax4_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Tax4_ID_IsNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax4_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Tax5_ID equality follows the same checks; CDbl is used only for the zero test and CDec for
    ''' the stored value.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax5_ID greater-than, value passed as text.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax5_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Tax5_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Tax5_ID_IsNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax5_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Tax6_ID equality, the last of the six tax-id families, built the same way as the others.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Tax6_ID greater-than, with no zero check.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax6_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Tax6_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Null test on Tax6_ID, added on every call.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IsNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax6_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Text setters reject only Nothing and blank input. Any other text, including digits or a
    ''' single letter, is passed on as given and untrimmed, so " abc " keeps its spaces in the
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase each pass True as a fifth argument to
    ''' AddCriteria. Plain Equals leaves it off, and that flag is the only difference between Equals
    ''' and EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the other text setters; only the operator changes to Startswith.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith variant; an all-space value such as "  " is refused before the operator matters.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as the Equals setter above, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to one of the five text tests: "C" contains, "E" plain equality,
    ''' "SW" starts with, "EW" ends with, "ENC" equality with the True flag. A blank value adds
    ''' nothing whatever the code. An unknown code such as "X" also adds nothing and raises no
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX(value As String, QueryOption As String)
        'Not Calling SetWhere_  here as "End If" here get an error for the new line
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The branches are tried in order and stop at the first match, so only one criterion
            ' can be added per call.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Visual Basic string comparison treats Nothing as equal to String.Empty. So an
                ' empty or Nothing code is caught here and gets plain equality without the True
                ' flag.
                m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Gives the same result as calling SetWhere_Deposit_Item_Name_TX_EqualsNoCase with
                ' the same value.
                m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Deposit_Item_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Deposit_Item_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Text columns pass the "String" type tag to their null tests where numeric columns pass
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Deposit_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Deposit_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' A request for quantity 0 adds no criterion, so the query stays unfiltered on this column.
    ''' "-2" is numeric and nonzero, so it adds Inventory_Qty_NR = -2.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "-1" passes IsNumeric and adds Inventory_Qty_NR &gt; -1, with the text sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Inventory_Qty_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Null test on Inventory_Qty_NR, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' CDbl and CDec read the text using the current culture's separators, so the same string can
    ''' convert differently under other regional settings. Under a culture that uses a period for
    ''' decimals, "12.50" becomes 12.5D, and "0.001" is nonzero and is added.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the average margin cost; the text is not converted first.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Average_Margin_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Average_Margin_Cost_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Null test on Average_Margin_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Average_Margin_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Same checks as the average-cost setter; an all-zero amount such as "0.0" is skipped.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a greater-than on Catalog_Margin_Cost_NR for any numeric text, zero included.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Catalog_Margin_Cost_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Catalog_Margin_Cost_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Null test on Catalog_Margin_Cost_NR, added on every call.
    ''' </summary>
    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Catalog_Margin_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Catalog_Margin_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The value is not limited to particular letters; "yes" is passed on just as "Y" would be.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on this column goes through the same blank check and carries the True flag.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Discontinued_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Discontinued_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the same operator as the Equals setter above, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code mapping as the deposit-name setter. For example, value "N" with code "SW" adds a
    ''' Startswith criterion with the True flag, and code "" adds plain equality.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(value As String, QueryOption As String)
        'Not Calling SetWhere_  here as "End If" here get an error for the new line
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Code checks stop at the first match; an unrecognised code leaves the query
            ' untouched.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Discontinued_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "Discontinued_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Null test on Discontinued_YN with the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on TransmitToScale_YN; blank input adds nothing, and other text is sent unchanged.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains variant for TransmitToScale_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The only difference from the Equals setter above is the True flag.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same five codes; a Nothing code falls into the "E" branch, because Nothing compares equal to
    ''' an empty string.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(value As String, QueryOption As String)
        'Not Calling SetWhere_  here as "End If" here get an error for the new line
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Only the first matching branch runs, so one call adds at most one criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim DataCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With DataCriteria
                .colname = "TransmitToScale_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Null test on TransmitToScale_YN.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on TransmitToScale_YN; like the other null tests, it is added on every call.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Equality on DeleteFromScale_YN, with the same blank-only guard as the other text setters.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on DeleteFromScale_YN, flag True.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_DeleteFromScale_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on DeleteFromScale_YN, flag True.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the same operator as the Equals setter above, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Last option-code setter, mapping codes as the others do. For example, value "Y" with code
    ''' "C" adds a CONTAINS criterion, and code "ENC" adds equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN(value As String, QueryOption As String)
        'Not Calling SetWhere_  here as "End If" here get an error for the new line
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives the same result as SetWhere_DeleteFromScale_YN_EqualsNoCase with the
                ' same value.
                m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


End Class  ' V_ItemQueryHelper
