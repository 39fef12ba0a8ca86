' Builds a query filter one condition at a time. Each public method checks its string argument
' and, if it passes, adds one criterion for one column to the m_DataQuery object inherited from
' BaseQueryHelper. Six numeric columns (Item_ID, Qty_NR, Cost_NR, Warehouse_ID, Inventory_In_ID,
' Location_ID) get Equals, GreaterThan and IsNull forms. Two text-typed columns (Inventory_In_DT,
' Serial_TX) get exact, contains, starts-with, ends-with, no-case, option-code and IsNull forms.
' Every method is a Sub that only calls AddCriteria, so callers build the filter by making several
' calls, and input that fails a check adds nothing without raising an error.
Imports GalriVik

''' <summary>
''' Declares no fields of its own, so every criterion ends up in the inherited m_DataQuery.
''' </summary>
Public Class ItemCostQueryHelper
    Inherits BaseQueryHelper

#Region "Item_ID Properties"

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' AndAlso stops at the first failed test, so value.Trim is never called on Nothing and
        ' CDbl only sees strings that IsNumeric accepted. Zero is treated like blank input, so "0"
        ' and "0.00" add nothing, while "12" adds Item_ID = 12D. A numeric string beyond Decimal's
        ' range, such as "1E30", passes IsNumeric and CDbl but makes CDec throw an
        ' OverflowException.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals form, zero and negative numbers are accepted here. The caller's string
        ' is passed on unconverted, with "Decimal" given as its declared type.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        ' Takes no argument and always adds a criterion. String.Empty fills the value parameter
        ' because this form has no caller-supplied value.
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Qty_NR Properties"

    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        ' Same checks as the Item_ID form, so a filter for Qty_NR = 0 cannot be requested through
        ' this method; "0" and blank input both add nothing.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        ' A string such as "-5" passes IsNumeric, so this can ask for Qty_NR greater than a
        ' negative number.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Cost_NR Properties"

    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec first, so "2.50" and "2.5" give criterion values
            ' that compare equal.
            Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Warehouse_ID Properties"

    ''' <summary>
    ''' As with the other ID columns, a zero warehouse value is silently skipped rather than
    ''' matched.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Inventory_In_DT Properties"

    Public Sub SetWhere_Inventory_In_DT_Equals(ByVal value As String)
        ' The column is passed with type "String", so no date or number check is made here.
        ' Whitespace-only input fails the Trim test, but the untrimmed value is what is stored, so
        ' " abc " keeps its spaces.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_DT_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Differs from the Equals call shape by the trailing True argument and the operator.
            ' The contains, starts-with, ends-with and no-case forms all pass that flag.
            Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_DT_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_DT_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_DT_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Identical to the Equals form except for the trailing True passed to AddCriteria.
            Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_DT(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Codes are tested in order: "C", then "E" or empty, then "SW", "EW" and "ENC". A
            ' QueryOption of Nothing compares equal to String.Empty under VB string rules, so it
            ' takes the "E" branch. An unknown code such as "X" matches no branch and adds
            ' nothing.
            If QueryOption = "C" Then  'option is contains
                Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  'option is Exact
                Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'option is Starts with
                Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then  'option is Ends with
                Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then  'option is Exact, no case
                Me.m_DataQuery.AddCriteria("Inventory_In_DT", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_DT_IsNull()
        ' The IsNull form for this column declares type "String", unlike the numeric columns,
        ' which declare "Decimal".
        Me.m_DataQuery.AddCriteria("Inventory_In_DT", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Inventory_In_ID Properties"

    Public Sub SetWhere_Inventory_In_ID_Equals(ByVal value As String)
        ' Zero is skipped here as for the other IDs, so "0" adds nothing, while "7" adds
        ' Inventory_In_ID = 7D.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Inventory_In_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) Then
            ' As in the other GreaterThan forms, the raw string is passed and zero is allowed, so
            ' "0" asks for any Inventory_In_ID above zero.
            Me.m_DataQuery.AddCriteria("Inventory_In_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Inventory_In_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory_In_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Location_ID Properties"

    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        ' A value with a fraction such as "3.5" passes IsNumeric and is sent as 3.5D; nothing here
        ' limits an ID to whole numbers.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso
           IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Location_ID_IsNull()
        ' Each call adds another IsNull criterion, since nothing here checks whether one already
        ' exists.
        Me.m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Serial_TX Properties"

    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        ' Only blank or Nothing input is rejected; any other text, including punctuation, is
        ' passed through unchanged.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the same codes and in the same order as SetWhere_Inventory_In_DT. An empty or
    ''' Nothing option gives the plain exact match, and any other unlisted code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Serial_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then  'option is contains
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then  'option is Exact
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  'option is Starts with
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then  'option is Ends with
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then  'option is Exact, no case
                Me.m_DataQuery.AddCriteria("Serial_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Serial_TX_IsNull()
        ' Always adds a criterion, with no argument to check.
        Me.m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

End Class
'End of Class
