''' <summary>
''' Filter setters for the V_InventoryLocationAmountSummary view. Each SetWhere_ method adds at
''' most one condition to m_DataQuery, which comes from GalriVik.BaseQueryHelper. Input
''' that fails a method's checks is skipped silently rather than raising an error. Column names
''' are literals and must match the view's columns exactly.
''' </summary>
Public Class V_InventoryLocationAmountSummaryQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an equality condition on Warehouse_ID only when value is non-blank, numeric and not
    ''' zero, so "0" or "0.00" is dropped rather than matched. The string is converted with CDec, so
    ''' a padded input such as " 12 " passes IsNumeric and reaches the query as the decimal 12.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' Trim is used only for the blank test. AndAlso short-circuits, so CDbl never runs on
            ' text that failed IsNumeric and cannot throw for it.
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, zero and negative numbers are accepted. The raw string, not a
    ''' converted Decimal, is handed to AddCriteria with the "Decimal" type name, so " 12 " arrives
    ''' with its spaces.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If

        End If

    End Sub
    ''' <summary>
    ''' A Nothing list fails at the Count test with a NullReferenceException, and an empty list
    ''' leaves the query unchanged. The entries are not checked for being numeric, unlike the
    ''' single-value Warehouse_ID setters.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from DataQuery.NewQueryCriteria, not m_DataQuery, and is
            ' then filled with the column name, the InQuery operator and the caller's list.
            Dim dqCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqCrit.colname = "Warehouse_ID"
            dqCrit.op = GalriVik.DataqueryOps.InQuery
            dqCrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Takes no input, so there is nothing to validate. Each call makes one AddCriteria call with
    ''' an empty value, the "Decimal" type name and the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Same shape as the IsNull setter with IsNotNull as the operator. Calling both on one helper
    ''' passes both operators for Warehouse_ID to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Whitespace-only input such as "   " is skipped, but other text is passed untrimmed, so "
    ''' Main " keeps its spaces in the condition. No fifth argument is given, unlike the NoCase and
    ''' pattern setters.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the extra AddCriteria
    ''' argument, which plain Equals omits. The null and blank rules are the same as in the Equals
    ''' setter.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Same checks as Contains, with the StartsWith operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Same checks as Contains, with the EndsWith operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Warehouse_Name_TX_Equals only by the trailing True argument, and the
    ''' operator is still _Equals.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ' Use QueryOption (if provided) to set the query criteria
    ' If no queryoption provided, default to Equals comparison
    ' Queryoption "SW" for Starts With, "EW" for Ends With, "E" or "<blank>" for Equals.
    '   append "NC" for NoCase, ie "ENC" for Equals No Case
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, QueryOption As String)
        ' The option switch runs only after value passes the null and blank checks, so a blank
        ' value adds nothing whatever QueryOption says.
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                ' "C", which the note above does not list, selects Contains with the True flag.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same pattern as the Warehouse_ID list setter: a Nothing list throws at Count, and an empty
    ''' list does nothing. Text entries are stored as given, without trimming.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqCrit.colname = "Warehouse_Name_TX"
            dqCrit.op = GalriVik.DataqueryOps.InQuery
            dqCrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' No input checks. Each call makes one AddCriteria call with the "String" type name and
    ''' IsNull.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Counterpart of the IsNull setter, using the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Same rules as the Warehouse_ID Equals setter. For example, "-3" is accepted and converted to
    ''' the decimal -3, while "0" is skipped because of the CDbl(value) &lt;&gt; 0 test.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Accepts zero and passes the untrimmed string, not a Decimal, to AddCriteria under the
    ''' "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If

        End If

    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list adds nothing. Entries are not tested with
    ''' IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqCrit.colname = "Item_ID"
            dqCrit.op = GalriVik.DataqueryOps.InQuery
            dqCrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' No input checks. One AddCriteria call per invocation with IsNull.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Mirror of the IsNull setter, with IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Because zero is filtered out, this setter cannot build an equality condition for an
    ''' Inventory of 0, and "0.0" is dropped the same way. Non-zero amounts such as "2.5" are
    ''' converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Passes "0" through, which the Equals setter would drop. As elsewhere, the string itself is
    ''' handed over rather than a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("Inventory", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If

        End If

    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count, an empty list adds nothing, and the entries go into
    ''' StaticInValues unchecked.
    ''' </summary>
    Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqCrit.colname = "Inventory"
            dqCrit.op = GalriVik.DataqueryOps.InQuery
            dqCrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' No input checks. One AddCriteria call with IsNull and the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Inventory_IsNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Mirror of the IsNull setter, with IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Inventory_IsNotNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Same rules as the other ID Equals setters: non-blank, numeric and non-zero, then converted
    ''' with CDec, so "7" becomes the decimal 7 and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Zero and negatives are allowed, and the raw string is passed under the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
                m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If

        End If

    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list adds nothing. The criteria object is taken
    ''' from DataQuery, as in the other list setters.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqCrit.colname = "Warehouse_Location_ID"
            dqCrit.op = GalriVik.DataqueryOps.InQuery
            dqCrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' No input checks. One AddCriteria call per invocation with IsNull.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Mirror of the IsNull setter, with IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Non-blank text is passed untrimmed with no fifth argument, and whitespace-only input is
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Contains operator plus the True flag, with the same null and blank rules as Equals.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' StartsWith operator plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' EndsWith operator plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Only the trailing True distinguishes this from SetWhere_Location_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ' Use QueryOption (if provided) to set the query criteria
    ' If no queryoption provided, default to Equals comparison
    ' Queryoption "SW" for Starts With, "EW" for Ends With, "E" or "<blank>" for Equals.
    '   append "NC" for NoCase, ie "ENC" for Equals No Case
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, QueryOption As String)
        ' A Nothing or blank value returns before QueryOption is looked at.
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                ' "C" selects Contains with the True flag, though the note above does not list it.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list does nothing. Entries are stored
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqCrit.colname = "Location_Name_TX"
            dqCrit.op = GalriVik.DataqueryOps.InQuery
            dqCrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' No input checks. One AddCriteria call with IsNull and the "String" type name.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Mirror of the IsNull setter, with IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Input must pass IsDate and is converted with CDate before being added as "DateTime".
    ''' TruncDate is not set here, so the time part of the value is part of the comparison as given;
    ''' compare SetWhere_Product_Exp_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
                m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' The two-argument overload fixes TruncDateField to True and delegates all checks to the
    ''' three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank StartValue adds nothing, even when EndValue is a valid date.
        If StartValue IsNot Nothing Then
            If Not (String.IsNullOrEmpty(StartValue.Trim)) Then
                ' Both values must pass IsDate for Between. IsDate(Nothing) is False, so a missing
                ' or blank EndValue drops to the single-date branch below.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim dqCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    dqCrit.colname = "Product_Exp_DT"
                    dqCrit.value = CDate(StartValue)
                    dqCrit.Endvalue = CDate(EndValue)
                    dqCrit.op = GalriVik.DataqueryOps.Between
                    dqCrit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim dqCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    dqCrit.colname = "Product_Exp_DT"
                    dqCrit.value = CDate(StartValue)
                    dqCrit.op = GalriVik.DataqueryOps._Equals
                    dqCrit.TruncDate = TruncDateField
                    dqCrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ' This routine will disregard the hours, minutes, and seconds component of the
    ' date passed in, and replace it with zeroes.
    ' Disregarding the passed in value, the results set should return records that match the requested date
    ' Ie, call this method with a value of today's date, and the result set would contain all those with a 
    '      date of today, but excluding those that are created yesterday at 11:58PM last night
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        ' Sets the same fields as the start-only branch of the Range setter with TruncDate forced
        ' to True, so it behaves like calling that overload with EndValue Nothing and
        ' TruncDateField True.
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
                Dim dqCrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqCrit.colname = "Product_Exp_DT"
                dqCrit.value = CDate(value)
                dqCrit.op = GalriVik.DataqueryOps._Equals
                dqCrit.TruncDate = True
                dqCrit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so there is no parsing or blank check. A Nothing argument becomes the default
    ''' Date value and is still added as a condition.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Same as the GreaterThan setter, with the LessThan operator and no input checks.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub
    ''' <summary>
    ''' No input checks. One AddCriteria call with IsNull and the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Mirror of the IsNull setter, with IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Whitespace-only input is skipped. Other text, including leading or trailing spaces, is
    ''' passed as is with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Contains operator plus the True flag, with the same null and blank rules as Equals.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' StartsWith operator plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' EndsWith operator plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Only the trailing True distinguishes this from SetWhere_Serial_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ' Use QueryOption (if provided) to set the query criteria
    ' If no queryoption provided, default to Equals comparison
    ' Queryoption "SW" for Starts With, "EW" for Ends With, "E" or "<blank>" for Equals.
    '   append "NC" for NoCase, ie "ENC" for Equals No Case
    Public Sub SetWhere_Serial_TX(ByVal value As String, QueryOption As String)
        ' The null and blank checks come first, so a blank serial adds nothing whatever
        ' QueryOption says.
        If value IsNot Nothing Then
            If Not (String.IsNullOrEmpty(value.Trim)) Then
                ' "C" selects Contains with the True flag, though the note above does not list it.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Serial_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list adds nothing. Entries go into
    ''' StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqCrit.colname = "Serial_TX"
            dqCrit.op = GalriVik.DataqueryOps.InQuery
            dqCrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' No input checks. One AddCriteria call with IsNull and the "String" type name.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Mirror of the IsNull setter, with IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Serial_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serial_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub

End Class
