' Translates filter requests on an inventory-turns-by-category report into criteria on the
' inherited m_DataQuery, with one public method per column and operator. Numeric columns
' (Value_Nr, COGS, Warehouse_ID, Category_ID, Dept_ID, Turns) take string input and offer Equals,
' GreaterThan, IN list, IsNull and IsNotNull. Text columns (Warehouse_Name_TX, Category, Dept)
' also offer Contains, StartsWith, EndsWith, EqualsNoCase and a dispatcher driven by a short
' option code. The single-value and null-check methods each append one criterion when their checks
' pass, so a caller builds a filter by calling several of them in turn. Blank or non-numeric input
' is dropped without raising an error.
Imports GalriVik

''' <summary>
''' Holds no state of its own; every method works on the m_DataQuery it inherits from
''' BaseQueryHelper.
''' </summary>
Public Class V_InventoryTurnsByCategoryReportQueryHelper

    Inherits BaseQueryHelper

#Region "Generated Code"

    ''' <summary>
    ''' Adds an equality test only when the string is non-blank, IsNumeric accepts it and its value
    ''' is not zero; "12.5" becomes 12.5D through CDec, while "0" or "0.00" add nothing, so zero can
    ''' never be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Value_Nr_Equals(value As String)

        ' AndAlso short-circuits left to right, so Trim runs only on a non-Nothing string and CDbl
        ' only on a string IsNumeric already accepted, which keeps the conversion from throwing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Value_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is allowed here, so "0" adds Value_Nr &gt; 0; the value goes to
    ''' AddCriteria as the original string, not converted, tagged with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Value_Nr_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Value_Nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Reads values.Count directly, so values must not be Nothing; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Value_Nr_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            ' For a non-empty list a new criteria object from DataQuery.NewQueryCriteria is given
            ' the column name, the InQuery operator and the caller's strings as its static values.
            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Value_Nr"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Takes no input and has no checks, so every call reaches AddCriteria with the IsNull operator
    ''' and the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Value_Nr_IsNull()
        m_DataQuery.AddCriteria("Value_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of SetWhere_Value_Nr_IsNull with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Value_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Value_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A whitespace-only value such as "  " trims to an empty string and is rejected before
    ''' IsNumeric runs; "150" adds COGS = 150D.
    ''' </summary>
    Public Sub SetWhere_COGS_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("COGS", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Negative input such as "-3" passes IsNumeric and is added as COGS &gt; "-3"; only blank or
    ''' non-numeric strings are dropped.
    ''' </summary>
    Public Sub SetWhere_COGS_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("COGS", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as the Value_Nr version, applied to COGS.
    ''' </summary>
    Public Sub SetWhere_COGS_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "COGS"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_COGS_IsNull()
        m_DataQuery.AddCriteria("COGS", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_COGS_IsNotNull()
        m_DataQuery.AddCriteria("COGS", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because zero is rejected, a Warehouse_ID of 0 can't be selected with Equals; "4" adds
    ''' Warehouse_ID = 4D.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' The string is handed over unconverted, as in every GreaterThan method here; only Equals
    ''' applies CDec.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the single-value Warehouse_ID methods, the list entries are not run through
    ''' IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Warehouse_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null tests on Warehouse_ID, using the "Decimal" type name like the other ID columns.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text filters only require a non-blank value, and the untrimmed string is what gets passed,
    ''' so " Main" keeps its leading space in the criterion.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Passes True as the extra AddCriteria argument, as StartsWith, EndsWith and EqualsNoCase also
    ''' do; plain Equals leaves it off.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Warehouse_Name_TX_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Chooses the operator from a code: "C" Contains, "E" or empty Equals, "SW" StartsWith, "EW"
    ''' EndsWith, "ENC" the Equals call with True; ("Main", "SW") adds a StartsWith criterion for
    ''' "Main".
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A blank value adds nothing whatever the option, and a code matching none of the
            ' branches also adds nothing.
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals or Empty default
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case or Empty default
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as the numeric columns; the strings are used as given, with no trimming.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Warehouse_Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null tests here carry the "String" type name, matching the text column.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "7" adds Category_ID = 7D; "abc" fails IsNumeric and "0" fails the zero check, so neither
    ''' adds anything.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' "0" is accepted here and adds Category_ID &gt; "0", which Equals would have dropped.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as the other columns, on Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Category_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equals on Category without the trailing True, unlike the other Category text operators.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Category_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Category_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Category_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Category_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as SetWhere_Warehouse_Name_TX on the Category column: ("Bev", "C") adds
    ''' Contains, ("Bev", "") adds plain Equals, ("Bev", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category(value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals or Empty default
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case or Empty default
                m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as the other columns, on Category.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Category"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null tests on Category, using the "String" type name.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same rules as the other ID Equals methods: non-blank, numeric and non-zero, converted with
    ''' CDec before it is added.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Any numeric string, zero and negatives included, is added for Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as the other columns, on Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Dept_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept text filters follow the same pattern as Category: only blank or Nothing input is
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith on Dept all pass the trailing True to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Dept_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    Public Sub SetWhere_Dept_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Dept_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers; an empty or Nothing option gives plain Equals on
    ''' Dept, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Dept(value As String, QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then 'Contains
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals or Empty default
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'Ends With
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals No Case or Empty default
                m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as the other columns, on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Dept"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null tests on Dept, using the "String" type name.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A fractional value such as "2.5" becomes 2.5D, but "0" is dropped, so a Turns value of zero
    ''' can't be matched through Equals.
    ''' </summary>
    Public Sub SetWhere_Turns_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Turns", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' "0" passes and adds Turns &gt; "0" as an unconverted string with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Turns_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Turns", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Same list handling as the other columns, on Turns.
    ''' </summary>
    Public Sub SetWhere_Turns_IN_List(values As System.Collections.Generic.List(Of String))

        If values.Count > 0 Then

            Dim dqc As DataQueryCriteria = DataQuery.NewQueryCriteria()

            dqc.colname = "Turns"
            dqc.op = GalriVik.DataqueryOps.InQuery

            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null tests on Turns, using the "Decimal" type name like the other numeric columns.
    ''' </summary>
    Public Sub SetWhere_Turns_IsNull()
        m_DataQuery.AddCriteria("Turns", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Turns_IsNotNull()
        m_DataQuery.AddCriteria("Turns", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
