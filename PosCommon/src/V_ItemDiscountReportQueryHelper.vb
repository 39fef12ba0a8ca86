Imports GalriVik
''' <summary>
''' Each SetWhere method targets one fixed column of the item discount report through m_DataQuery,
''' which comes from BaseQueryHelper. Input that is Nothing, empty or whitespace adds no criterion,
''' so an unfilled field leaves that column unfiltered. Column names and type names are literal
''' strings repeated in every method, so renaming a column means changing each method that names it.
''' </summary>
Public Class V_ItemDiscountReportQueryHelper
    Inherits BaseQueryHelper

#Region "Where Selectors"

    ''' <summary>
    ''' Equal condition for column Store_ID
    ''' </summary>   
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' A whitespace-only or non-numeric value is skipped before any conversion. Because AndAlso
        ' short-circuits, value.Trim is never reached when value is Nothing.
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(Value) Then 'Check if Value is null or empty
            ' Any value that parses to zero, such as "0" or "0.00", adds no criterion, so a
            ' Store_ID of exactly 0 cannot be selected through this method. IsNumeric has already
            ' passed, so CDbl cannot fail on non-numeric text here.
            If Not CDbl(Value) = 0 Then  'Check if int or real is equal to 0.Decimal types can be compared to 0.Since equalautomatically converts the value to 0.
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Greater than condition for column Store_ID
    ''' </summary>   
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(Value) Then 'Check if Value is null or empty
            ' Unlike the Equals form, this passes the string as given without CDec and does not
            ' skip zero, so "0" still adds Store_ID > 0.
            m_DataQuery.AddCriteria("Store_ID", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' In list condition for column Store_ID
    ''' </summary>   
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' A values list of Nothing throws NullReferenceException here. An empty list adds nothing.
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria()
            cr.colname = "Store_ID"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Is Null condition for column Store_ID
    ''' </summary>   
    Public Sub SetWhere_Store_ID_IsNull()
        ' This method takes no input, so every call adds the criterion unconditionally.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Is Not Null condition for column Store_ID
    ''' </summary>   
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equal condition for column Store_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
        ' Trim is used only for the emptiness test. The value is passed with its surrounding
        ' spaces, so " abc " is matched as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            ' This leaves out the final True argument that the EqualsNoCase variant passes. That
            ' argument is the only difference between the two.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains condition for column Store_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts With condition for column Store_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends With condition for column Store_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Equal condition with no case for column Store_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            ' This is the same call as SetWhere_Store_Name_TX_Equals except for the final True,
            ' which is what makes it the no-case form.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Specifies the where condition for column Store_Name_TX using passed query option. If not query option is specified, use equal.
    ''' </summary>
    ''' <param name="value">Value to be used for selection</param>
    ''' <param name="QueryOption">Option to select. Options are: "E" (Equals),"SW" (Starts with), "EW" (Ends with), "C" (Contains), "ENC" (Equls with no case)</param>
    Public Overloads Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The option codes must match exactly and are case-sensitive. "c", or any code not
            ' listed, adds no criterion. An empty option lands on the "E" branch first, and so
            ' does Nothing, because VB's = treats Nothing as an empty string. Either one gets the
            ' plain Equals form, never the no-case form.
            If QueryOption = "C" Then
                'Set Criteria for Contains
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                'Set Criteria for Equals
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                'Set Criteria for Equals
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' In list condition for column Store_Name_TX
    ''' </summary>   
    Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
        ' A values list of Nothing throws NullReferenceException here. An empty list adds nothing.
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria()
            cr.colname = "Store_Name_TX"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Is Null condition for column Store_Name_TX
    ''' </summary>   
    Public Sub SetWhere_Store_Name_TX_IsNull()
        ' This method takes no input, so every call adds the criterion unconditionally.
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Is Not Null condition for column Store_Name_TX
    ''' </summary>   
    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equal condition for column Discount_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Discount_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains condition for column Discount_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Discount_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts With condition for column Discount_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Discount_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends With condition for column Discount_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Discount_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Equal condition with no case for column Discount_Name_TX
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Discount_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then 'Check if Value is null or empty
            ' This is the same call as SetWhere_Discount_Name_TX_Equals except for the final True,
            ' which is what makes it the no-case form.
            m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Specifies the where condition for column Discount_Name_TX using passed query option. If not query option is specified, use equal.
    ''' </summary>
    ''' <param name="value">Value to be used for selection</param>
    ''' <param name="QueryOption">Option to select. Options are: "E" (Equals),"SW" (Starts with), "EW" (Ends with), "C" (Contains), "ENC" (Equls with no case)</param>
    Public Overloads Sub SetWhere_Discount_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The dispatch works as in SetWhere_Store_Name_TX. Codes are exact and case-sensitive,
            ' an unlisted code adds nothing, and an empty or Nothing option gets the plain Equals
            ' branch ahead of "ENC".
            If QueryOption = "C" Then
                'Set Criteria for Contains
                m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                'Set Criteria for Equals
                m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Ends with
                m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                'Set Criteria for Equals
                m_DataQuery.AddCriteria("Discount_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' In list condition for column Discount_Name_TX
    ''' </summary>   
    Public Sub SetWhere_Discount_Name_TX_IN_List(ByVal values As List(Of String))
        ' A values list of Nothing throws NullReferenceException here. An empty list adds nothing.
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria()
            cr.colname = "Discount_Name_TX"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Is Null condition for column Discount_Name_TX
    ''' </summary>   
    Public Sub SetWhere_Discount_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Discount_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Is Not Null condition for column Discount_Name_TX
    ''' </summary>   
    Public Sub SetWhere_Discount_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Discount_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equal condition for column Amnt_Nr
    ''' </summary>   
    Public Sub SetWhere_Amnt_Nr_Equals(ByVal value As String)
        ' As with Store_ID, a value that parses to zero adds nothing, so an Amnt_Nr of exactly 0
        ' cannot be matched here.
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(Value) Then 'Check if Value is null or empty
            If Not CDbl(Value) = 0 Then  'Check if int or real is equal to 0.Decimal types can be compared to 0.Since equalautomatically converts the value to 0.
                m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Greater than condition for column Amnt_Nr
    ''' </summary>   
    Public Sub SetWhere_Amnt_Nr_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(Value) Then 'Check if Value is null or empty
            ' The string goes on unconverted and zero is not skipped, so "0" adds Amnt_Nr > 0.
            m_DataQuery.AddCriteria("Amnt_Nr", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' In list condition for column Amnt_Nr
    ''' </summary>   
    Public Sub SetWhere_Amnt_Nr_IN_List(ByVal values As List(Of String))
        ' A values list of Nothing throws NullReferenceException here. An empty list adds nothing.
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria()
            cr.colname = "Amnt_Nr"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Is Null condition for column Amnt_Nr
    ''' </summary>   
    Public Sub SetWhere_Amnt_Nr_IsNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Is Not Null condition for column Amnt_Nr
    ''' </summary>   
    Public Sub SetWhere_Amnt_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equal condition for column Qty
    ''' </summary>   
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        ' A value that parses to zero adds nothing, so a Qty of exactly 0 cannot be matched here.
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(Value) Then 'Check if Value is null or empty
            If Not CDbl(Value) = 0 Then  'Check if int or real is equal to 0.Decimal types can be compared to 0.Since equalautomatically converts the value to 0.
                m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Greater than condition for column Qty
    ''' </summary>   
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If Value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(Value) Then 'Check if Value is null or empty
            ' The string goes on unconverted and zero is not skipped, so "0" adds Qty > 0.
            m_DataQuery.AddCriteria("Qty", Value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' In list condition for column Qty
    ''' </summary>   
    Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
        ' A values list of Nothing throws NullReferenceException here. An empty list adds nothing.
        If values.Count > 0 Then
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria()
            cr.colname = "Qty"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Is Null condition for column Qty
    ''' </summary>   
    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Is Not Null condition for column Qty
    ''' </summary>   
    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equal condition for column Sale_DT
    ''' </summary>    
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then 'Check if value is null or empty
            ' The time part is kept here, unlike SetWhere_Sale_DT_DateTrunc, which sets TruncDate.
            ' IsDate and CDate both parse with the current culture, so ambiguous text like "03/04"
            ' follows the machine's day and month order.
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Range condition for column Sale_DT 
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True for TruncDateField, the same flag
        ' SetWhere_Sale_DT_DateTrunc sets.
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range condition for column Sale_DT 
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' An empty or whitespace StartValue skips the whole criterion, even when EndValue holds a
        ' valid date. There is no end-only form here.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then 'Check if value is null or empty
            ' A range needs both ends to parse as dates. IsDate(Nothing) is False, so a missing or
            ' unparsable EndValue drops to the Equals branch below on StartValue alone, not to an
            ' open-ended range.
            If IsDate(StartValue) AndAlso Isdate(EndValue) Then
                Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                cr.colname = "Sale_DT"
                cr.value = CDate(StartValue)
                cr.Endvalue = CDate(EndValue)
                cr.op = DataqueryOps.Between
                ' TruncDateField is passed straight through, and the single-date fallback below
                ' uses the same flag.
                cr.TruncDate = TruncDateField
            Else
                If IsDate(StartValue) Then
                    'Only StartValue is specified, do equals
                    Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    cr.colname = "Sale_DT"
                    cr.value = CDate(StartValue)
                    cr.op = DataqueryOps._Equals
                    cr.TruncDate = TruncDateField
                    cr.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equal condition for column Sale_DT for a Truncated Date. Date part is only used when comparing the date. This is used for Daily calculations
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        ' Text that is empty or not a date adds nothing. Valid text is parsed with the current
        ' culture, as in SetWhere_Sale_DT_Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then 'Check if Value is null or empty
            Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            cr.colname = "Sale_DT"
            cr.value = CDate(value)
            cr.op = DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Greater than condition for column Sale_DT
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
        'Set Criteria for GreaterThan
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less than condition for column Sale_DT
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)
        'Set Criteria for LessThan
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Is Null condition for column Sale_DT
    ''' </summary>   
    Public Sub SetWhere_Sale_DT_IsNull()
        ' This method takes no input, so every call adds the criterion unconditionally.
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Is Not Null condition for column Sale_DT
    ''' </summary>   
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region 'Where selectors

End Class
