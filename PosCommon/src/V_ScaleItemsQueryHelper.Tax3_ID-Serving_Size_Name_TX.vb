' Builds the WHERE conditions of a scale-item query one column at a time. Each public method
' checks its argument and, if the argument passes, gives a column name, a value, a type label and
' an operator to the inherited m_DataQuery through AddCriteria. Numeric columns take their value
' as a string and are labelled "Decimal". Text columns are labelled "String" and get equals,
' contains, starts-with, ends-with, equals-no-case and a variant that picks the operator from a
' short code. A Nothing or whitespace-only value is skipped without error, so callers can pass
' blank search fields freely. The IN-list methods instead fill a criteria object taken from
' DataQuery.NewQueryCriteria, and nothing in this file runs the query or removes criteria.
Partial Public Class V_ScaleItemsQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " Extended Where Functions "

    'Tax3_ID
    Public Sub SetWhere_Tax3_ID_IsNull()
        ' The value argument is String.Empty because the test looks only at whether the column is
        ' NULL. The type label "Decimal" matches the other numeric columns.
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Ref_Custom_ID
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        ' Nothing, "" and whitespace-only input such as "   " all add nothing. Trim is used only
        ' for this test, and the untrimmed text goes on to IsNumeric and CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Non-numeric text such as "abc" is ignored silently rather than raising an error.
            If IsNumeric(value) Then
                ' Any value equal to zero, such as "0", "0.00" or "-0", returns here, so this
                ' method can never add an equality test against zero.
                If CDbl(value) = 0 Then
                    Return
                End If
                ' CDec turns the text into a Decimal, e.g. " 42.50" becomes 42.5. A numeric string
                ' outside Decimal's range, such as "1E30", passes IsNumeric and the zero test but
                ' makes CDec raise OverflowException.
                m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this method does not skip zero: "0" adds Ref_Custom_ID &gt; 0. The original
    ''' string is passed, not a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list raises NullReferenceException at Count, and an empty list does nothing. The
    ''' entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from DataQuery.NewQueryCriteria rather than AddCriteria.
            ' This method only sets its column, its InQuery operator and its StaticInValues.
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Ref_Custom_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null tests take no input and have no guard, so each call passes a criterion to m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Reg_Price_NR
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)
        ' Same guard as the other numeric Equals methods: a blank price string leaves the query
        ' unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' A price of "0" or "0.000" stops here, so zero-priced rows cannot be selected by
                ' equality through this method.
                If CDbl(value) = 0 Then
                    Return
                End If
                ' e.g. "19.99" passes IsNumeric, is non-zero, and is sent as the Decimal 19.99
                ' with the _Equals operator.
                m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' e.g. "5" adds Reg_Price_NR &gt; 5, with the text "5" passed as is and typed only by the
    ''' "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The prices are handed over as the caller's strings, e.g. a list of "1.50" and "2" becomes an
    ''' InQuery on Reg_Price_NR with those two entries.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Reg_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value argument of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Inventory_Qty_NR
    Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)
        ' Whitespace-only quantities are treated as "no filter" and add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' Only zero is skipped: "-3" gives CDbl -3, which is not 0, so an equality test on
                ' -3 is added.
                If CDbl(value) = 0 Then
                    Return
                End If
                m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Exponent forms such as "1e3" pass IsNumeric and are sent as the text "1e3".
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values in the list are not trimmed or converted before they are stored in StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Inventory_Qty_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' NULL and NOT NULL tests on quantity ignore any input and always add a criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'PLU_TX
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        ' The value is passed untrimmed, so "  123 " is compared with its spaces. No fifth
        ' argument is given, unlike the partial-match and no-case methods below.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passing True as the fifth argument is what Contains, StartsWith, EndsWith and
            ' EqualsNoCase share, while plain Equals omits it.
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_PLU_TX_Equals only by the trailing True argument, with the same
    ''' _Equals operator.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a code: "C" gives contains, "E" or empty gives plain equals, "SW"
    ''' gives starts-with, "EW" gives ends-with and "ENC" gives equals with True. Any other code
    ''' adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("PLU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' As with the other IN lists, an empty list leaves the query untouched and a Nothing list
    ''' fails at Count.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "PLU_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' PLU_TX is labelled "String" here, unlike the numeric null tests.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Amnt_NR
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Amounts follow the same rules as the other numeric Equals methods: blank, non-numeric or
        ' zero input adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                If CDbl(value) = 0 Then
                    Return
                End If
                ' e.g. "2.5" becomes the Decimal 2.5. An amount written "0.0" would already have
                ' returned above.
                m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' Zero and negative amounts are forwarded here, e.g. "-1" adds Amnt_NR > -1.
                m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Entries such as "abc" are not filtered out here, because IsNumeric is not applied to lists.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Amnt_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'DupPluCount_NR
    Public Sub SetWhere_DupPluCount_NR_Equals(ByVal value As String)
        ' A blank count string adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' A count of "0" returns here, so Equals cannot select rows with no duplicates. By
                ' contrast, GreaterThan with "0" adds DupPluCount_NR > 0.
                If CDbl(value) = 0 Then
                    Return
                End If
                ' e.g. "2" is non-zero and is sent as the Decimal 2 with _Equals.
                m_DataQuery.AddCriteria("DupPluCount_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_DupPluCount_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' The raw string is forwarded, so "1.5" stays "1.5" rather than being rounded to a
                ' whole count.
                m_DataQuery.AddCriteria("DupPluCount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The column is labelled "Decimal" elsewhere, but this list carries no type label of its own,
    ''' only colname, op and StaticInValues.
    ''' </summary>
    Public Sub SetWhere_DupPluCount_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "DupPluCount_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_DupPluCount_NR_IsNull()
        m_DataQuery.AddCriteria("DupPluCount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_DupPluCount_NR_IsNotNull()
        m_DataQuery.AddCriteria("DupPluCount_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Label_Format_TX
    Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
        ' Text filters do no IsNumeric check; any non-blank text is accepted as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' e.g. "A" adds a Contains test on Label_Format_TX, with True as the fifth argument.
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Shares the _Equals operator with Equals and adds only the True argument.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' e.g. value "L1" with code "SW" adds a StartsWith test with True. The same value with code ""
    ''' adds a plain _Equals test without it.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is attached to the criteria object as received.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Label_Format_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Like the other null tests, this one ignores any blank check and always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Label_Format_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Force_Tare_YN
    Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As String)
        ' Whatever non-blank text is given is compared, e.g. "Y", "N" or "yes", since the value is
        ' not checked against a fixed set.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A StartsWith test with "Y" also matches longer values that begin with "Y".
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' e.g. value "Y" with code "X" matches no branch and leaves the query unchanged. The same
    ''' value with code "E" adds a plain equality test.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, so an empty list of flags never restricts the query.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Force_Tare_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Tare_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Product_Group_TX
    Public Sub SetWhere_Product_Group_TX_Equals(ByVal value As String)
        ' The text goes through untrimmed, e.g. "Deli " keeps its trailing space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_StartsWith(ByVal value As String)
        ' Partial-match methods all pass True, in the same way as the other text columns.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' e.g. value "Bak" with code "C" adds a Contains test. With code "EW" it adds an EndsWith
    ''' test, and both pass True.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The column name is set directly on the object from NewQueryCriteria, with the InQuery
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Product_Group_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value argument for the null test.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Product_Group_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Label_Format2_TX
    Public Sub SetWhere_Label_Format2_TX_Equals(ByVal value As String)
        ' Same rules as Label_Format_TX Equals, applied to the second label-format column.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Label_Format2_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' e.g. "2" adds a Contains test on Label_Format2_TX with True.
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format2_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format2_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Blank values stop the method before the code is read, so a valid code with an empty value
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' As with the other lists, a Nothing list raises NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim aQCOUT As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            With aQCOUT
                .colname = "Label_Format2_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Null tests on the second label format carry the "String" label.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Label_Format2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    'Serving_Size_Name_TX
    Public Sub SetWhere_Serving_Size_Name_TX_Equals(ByVal value As String)
        ' Non-blank text is compared exactly as given, with no trimming or case argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith and EndsWith on this column each pass True as the fifth
            ' argument.
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from Equals on this column only by passing True after the operator.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

#End Region
End Class
