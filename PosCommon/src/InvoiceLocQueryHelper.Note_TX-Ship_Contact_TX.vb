' Turns caller-supplied filter values into criteria on the query object held in m_DataQuery, one
' family of SetWhere methods per invoice-location column. Most methods call AddCriteria with a
' column name, a value, a type label ("String", "Decimal" or "DateTime") and a DataqueryOps
' operator. The list, range and date-truncating methods instead take a criteria object from
' NewQueryCriteria and set its fields one by one. Text input is checked first: null or
' whitespace-only strings, and numbers or dates that fail IsNumeric or IsDate, add no criterion.
' Each call is independent, so a caller builds a compound filter by making several calls on the
' same helper.
Imports GalriVik
Partial Public Class InvoiceLocQueryHelper
	Inherits GalriVik.BaseQueryHelper

	''' <summary>
	''' Null tests have no comparison value, so String.Empty fills the value argument and only the
	''' column, type label and operator tell the criteria apart. Every IsNull and IsNotNull method
	''' in this class has this shape.
	''' </summary>
	Public Sub SetWhere_Note_TX_IsNull()
        m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Note_TX_IsNotNull()
        m_DataQuery.AddCriteria("Note_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Adds an exact match on Cust_Card_ID only for numeric text whose value is not zero. Null,
	''' blank and non-numeric input add nothing. Zero input such as "0" or "0.00", where CDbl gives
	''' 0, also adds nothing rather than a match on zero.
	''' </summary>
	Public Sub SetWhere_Cust_Card_ID_Equals(ByVal value As String)
	    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
	        If IsNumeric(value) Then
	            If CDbl(value) <> 0 Then
                    ' The value is converted with CDec before it is passed. A numeric string
                    ' beyond Decimal's range, such as "1E30", passes IsNumeric and the CDbl check,
                    ' but then makes CDec throw OverflowException.
                    m_DataQuery.AddCriteria("Cust_Card_ID", CDec(value), "Decimal", DataqueryOps._Equals)
	            End If
	        End If
	    End If
	End Sub

	''' <summary>
	''' Unlike the Equals version, zero is accepted here, so "0" gives a Cust_Card_ID greater-than-0
	''' criterion. The original string is passed unconverted and untrimmed, with only the "Decimal"
	''' label giving its type.
	''' </summary>
	Public Sub SetWhere_Cust_Card_ID_GreaterThan(ByVal value As String)
	    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
	        If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Cust_Card_ID", value, "Decimal", DataqueryOps.GreaterThan)
	        End If
	    End If
	End Sub

    ''' <summary>
    ''' Builds the criterion field by field: column, InQuery operator and the caller's list as
    ''' StaticInValues, with no type label. An empty list adds nothing. A list that is Nothing
    ''' throws NullReferenceException at values.Count, because it is never checked.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria
            c = DataQuery.NewQueryCriteria()
            c.colname = "Cust_Card_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_Cust_Card_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Cust_Card_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' The blank check looks at the trimmed text, but the untrimmed value is what gets passed, so "
    ''' abc " is matched with its spaces. This exact-match form passes no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Order_Notes_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Order_Notes_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True here is shared by the Contains, StartsWith, EndsWith and
            ' EqualsNoCase variants; only the plain Equals calls leave it out.
            m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Order_Notes_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Order_Notes_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same column, operator and type label as SetWhere_Order_Notes_TX_Equals; the only difference
    ''' is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Order_Notes_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
	''' <summary>
	''' Maps a short option code onto one of the single-operator variants above. "C" gives Contains,
	''' "E" gives exact Equals, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives Equals
	''' with the True flag. Any other code, such as "X", falls through every branch and adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Order_Notes_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Order_Notes_TX", value, "String", DataqueryOps._Equals, True)
            End If
		End If
	End Sub

    ''' <summary>
    ''' Same construction and empty-list rule as the Cust_Card_ID list filter, on the Order_Notes_TX
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Order_Notes_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria
            c = DataQuery.NewQueryCriteria()
            c.colname = "Order_Notes_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_Order_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Order_Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Order_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Order_Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' InvoiceNo_TX filters follow the Order_Notes_TX rules: whitespace-only input is skipped and
    ''' the untrimmed value is passed on.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes and branch order as SetWhere_Order_Notes_TX: "C", "E", "SW", "EW" and
    ''' "ENC" are recognised. Empty or Nothing gives an exact match, and unrecognised codes add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no criterion; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria
            c = DataQuery.NewQueryCriteria()
            c.colname = "InvoiceNo_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_InvoiceNo_TX_IsNull()
		m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", String.Empty, "String", DataqueryOps.IsNotNull)
	End Sub

	''' <summary>
	''' Only text that IsDate accepts is converted with CDate. Both follow the current culture's
	''' date format, so the same string can be read differently under different regional settings.
	''' The full DateTime, time part included, is passed, and TruncDate is not set here, unlike in
	''' SetWhere_Pack_DT_DateTrunc.
	''' </summary>
	Public Sub SetWhere_Pack_DT_Equals(ByVal value As String)
	    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
	        If IsDate(value) Then
	            m_DataQuery.AddCriteria("Pack_DT", CDate(value), "DateTime", DataqueryOps._Equals)
	        End If
	    End If
	End Sub

    ''' <summary>
    ''' Set the range criteria of the Pack date starting from the given StartValue up to (not including) the EndValue.  Uses truncated field values.
    ''' </summary>
	Public Sub SetWhere_Pack_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' Forwards both strings unchanged with truncation switched on; all validation happens in
		' the three-argument overload.
		SetWhere_Pack_DT_Range(StartValue, EndValue, True)
	End Sub

    ''' <summary>
    ''' Set the range criteria of the Pack date starting from the given StartValue up to (not including) the EndValue.
    ''' </summary>
    ''' <param name="StartValue">starting date inclusive</param>
    ''' <param name="EndValue">ending date not inclusive</param>
    ''' <param name="TruncDateField">if true, use the db functions to remove time part of the field's value</param>
	Public Sub SetWhere_Pack_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
	    ' A null or blank start turns off the whole filter, even when EndValue is a valid date.
	    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
	        ' When both strings parse, one Between criterion carries the start in value and the
	        ' end in Endvalue. If EndValue is null, blank or not a date, IsDate returns False and
	        ' the Else branch runs instead. For example, a valid start with EndValue "" gives an
	        ' equality match on the start date alone, not an open-ended range.
	        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As GalriVik.DataQueryCriteria
                c = m_DataQuery.NewQueryCriteria
                c.colname = "Pack_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                ' The caller's truncation flag goes onto the criterion in both branches; through
                ' the two-argument overload it is always True.
                c.TruncDate = TruncDateField
            Else
                ' Checked again because the outer test failed if either string was not a date; an
                ' unparsable start adds nothing here.
                If IsDate(StartValue) Then
                    Dim c As GalriVik.DataQueryCriteria
                    c = m_DataQuery.NewQueryCriteria
                    c.colname = "Pack_DT"
                    c.value = CDate(StartValue)
                    c.op = DataqueryOps._Equals
                    c.TruncDate = TruncDateField
                    c.DataType = "DateTime"
                End If
            End If
        End If
	End Sub

    ''' <summary>
    ''' Forcefully sets the date trunc on the value part
    ''' </summary>
    ''' <param name="value">Datetime value</param>
    Public Sub SetWhere_Pack_DT_DateTrunc(ByVal value As String)
        ' Builds the same equality criterion as the Range fallback branch, but TruncDate is always
        ' True whatever the caller wants.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim c As GalriVik.DataQueryCriteria
                c = m_DataQuery.NewQueryCriteria
                c.colname = "Pack_DT"
                c.value = CDate(value)
                c.op = DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The parameter is already a DateTime, so there is no parsing or blank check and every call
    ''' adds a criterion. Date and DateTime are the same type in VB, so the LessThan method's Date
    ''' parameter behaves the same way.
    ''' </summary>
    Public Sub SetWhere_Pack_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Pack_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

	Public Sub SetWhere_Pack_DT_LessThan(ByVal value As Date)
	    m_DataQuery.AddCriteria("Pack_DT", value, "DateTime", DataqueryOps.LessThan)
	End Sub

	''' <summary>
	''' Null test on Pack_DT, using the empty-string value shape described for Note_TX.
	''' </summary>
	Public Sub SetWhere_Pack_DT_IsNull()
        m_DataQuery.AddCriteria("Pack_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Pack_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pack_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' Pack_BY string filters follow the Order_Notes_TX rules: whitespace-only input is skipped,
    ''' the untrimmed value is passed, and only the non-exact variants send the trailing True.
    ''' </summary>
    Public Sub SetWhere_Pack_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Pack_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Pack_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Pack_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Pack_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option-code mapping as SetWhere_Order_Notes_TX; a Nothing or empty code gives an exact
    ''' match, and the "ENC" branch is reached only by "ENC".
    ''' </summary>
    Public Sub SetWhere_Pack_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Pack_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same list construction as the other IN_List methods; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Pack_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria
            c = DataQuery.NewQueryCriteria()
            c.colname = "Pack_BY"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Pack_BY_IsNull()
        m_DataQuery.AddCriteria("Pack_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pack_BY_IsNotNull()
        m_DataQuery.AddCriteria("Pack_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is skipped exactly as in the Cust_Card_ID version, so inputs such as "0", "0.0" or "-0"
    ''' add no Invoice_Discount_NR criterion. Non-zero values go through CDec, with the same
    ''' OverflowException for out-of-range strings.
    ''' </summary>
    Public Sub SetWhere_Invoice_Discount_NR_Equals(ByVal value As String)
	    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
	        If IsNumeric(value) Then
	            If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Invoice_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
	            End If
	        End If
	    End If
	End Sub

    ''' <summary>
    ''' Negative text such as "-5" passes IsNumeric and is sent unchanged as a string, so this gives
    ''' a greater-than-minus-5 criterion.
    ''' </summary>
    Public Sub SetWhere_Invoice_Discount_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Invoice_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same list construction as the other IN_List methods; the strings are not checked with
    ''' IsNumeric before they become StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Invoice_Discount_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria
            c = DataQuery.NewQueryCriteria()
            c.colname = "Invoice_Discount_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

	Public Sub SetWhere_Invoice_Discount_NR_IsNull()
        m_DataQuery.AddCriteria("Invoice_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Invoice_Discount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
	End Sub

    ''' <summary>
    ''' Same non-zero numeric rule as SetWhere_Cust_Card_ID_Equals, applied to EnteredBy_User_ID.
    ''' </summary>
    Public Sub SetWhere_EnteredBy_User_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("EnteredBy_User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers, and passes the raw string with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_EnteredBy_User_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("EnteredBy_User_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_EnteredBy_User_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria
            c = DataQuery.NewQueryCriteria()
            c.colname = "EnteredBy_User_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_EnteredBy_User_ID_IsNull()
        m_DataQuery.AddCriteria("EnteredBy_User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_EnteredBy_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("EnteredBy_User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on Order_DT after the IsDate check; any time part in the text is kept.
    ''' </summary>
    Public Sub SetWhere_Order_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Order_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the range criteria of the Order date starting from the given StartValue up to (not including) the EndValue.  Uses truncated field values.
    ''' </summary>
    Public Sub SetWhere_Order_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Turns truncation on and leaves validation to the three-argument overload.
        SetWhere_Order_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Set the range criteria of the Order date starting from the given StartValue up to (not including) the EndValue.
    ''' </summary>
    ''' <param name="StartValue">starting date inclusive</param>
    ''' <param name="EndValue">ending date not inclusive</param>
    ''' <param name="TruncDateField">if true, use the db functions to remove time part of the field's value</param>
    Public Sub SetWhere_Order_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same branching as the Pack_DT range. Two valid dates give Between, a valid start alone
        ' gives equality on the start, and a null or blank start gives nothing.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As GalriVik.DataQueryCriteria
                c = m_DataQuery.NewQueryCriteria
                c.colname = "Order_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField
            Else
                If IsDate(StartValue) Then
                    Dim c As GalriVik.DataQueryCriteria
                    c = m_DataQuery.NewQueryCriteria
                    c.colname = "Order_DT"
                    c.value = CDate(StartValue)
                    c.op = DataqueryOps._Equals
                    c.TruncDate = TruncDateField
                    c.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forcefully sets the date trunc on the value part
    ''' </summary>
    ''' <param name="value">Datetime value</param>
    Public Sub SetWhere_Order_DT_DateTrunc(ByVal value As String)
        ' Equality on Order_DT with TruncDate always True, matching the Range fallback called with
        ' truncation on.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim c As GalriVik.DataQueryCriteria
                c = m_DataQuery.NewQueryCriteria
                c.colname = "Order_DT"
                c.value = CDate(value)
                c.op = DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typed DateTime input, so every call adds a criterion without parsing.
    ''' </summary>
    Public Sub SetWhere_Order_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Order_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Order_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Order_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Order_DT_IsNull()
        m_DataQuery.AddCriteria("Order_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_DT_IsNotNull()
        m_DataQuery.AddCriteria("Order_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact DateTime match on RequestedShip_DT; unparsable or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("RequestedShip_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Set the range criteria of the RequestedShip date starting from the given StartValue up to (not including) the EndValue.  Uses truncated field values.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Turns truncation on and leaves validation to the three-argument overload.
        SetWhere_RequestedShip_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Set the range criteria of the RequestedShip date starting from the given StartValue up to (not including) the EndValue.
    ''' </summary>
    ''' <param name="StartValue">starting date inclusive</param>
    ''' <param name="EndValue">ending date not inclusive</param>
    ''' <param name="TruncDateField">if true, use the db functions to remove time part of the field's value</param>
    Public Sub SetWhere_RequestedShip_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Same branching as the Pack_DT and Order_DT ranges: two valid dates give Between, an
        ' invalid or missing end falls back to equality on the start, and a blank start gives
        ' nothing.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As GalriVik.DataQueryCriteria
                c = m_DataQuery.NewQueryCriteria
                c.colname = "RequestedShip_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.Between
                c.TruncDate = TruncDateField
            Else
                If IsDate(StartValue) Then
                    Dim c As GalriVik.DataQueryCriteria
                    c = m_DataQuery.NewQueryCriteria
                    c.colname = "RequestedShip_DT"
                    c.value = CDate(StartValue)
                    c.op = DataqueryOps._Equals
                    c.TruncDate = TruncDateField
                    c.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forcefully sets the date trunc on the value part
    ''' </summary>
    ''' <param name="value">Datetime value</param>
    Public Sub SetWhere_RequestedShip_DT_DateTrunc(ByVal value As String)
        ' Equality on RequestedShip_DT with TruncDate always True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsDate(value) Then
                Dim c As GalriVik.DataQueryCriteria
                c = m_DataQuery.NewQueryCriteria
                c.colname = "RequestedShip_DT"
                c.value = CDate(value)
                c.op = DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Typed DateTime input, so every call adds a criterion without parsing or a blank check.
    ''' </summary>
    Public Sub SetWhere_RequestedShip_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("RequestedShip_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_RequestedShip_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("RequestedShip_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_RequestedShip_DT_IsNull()
        m_DataQuery.AddCriteria("RequestedShip_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_RequestedShip_DT_IsNotNull()
        m_DataQuery.AddCriteria("RequestedShip_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Ship_Contact_TX string filters follow the Order_Notes_TX rules: whitespace-only input is
    ''' skipped and the untrimmed value is passed.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ship_Contact_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ship_Contact_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Ship_Contact_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ship_Contact_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option-code mapping as SetWhere_Order_Notes_TX; unrecognised codes add nothing, and
    ''' Nothing or an empty code gives an exact match.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ship_Contact_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no criterion; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria
            c = DataQuery.NewQueryCriteria()
            c.colname = "Ship_Contact_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ship_Contact_TX, using the same empty-string value shape as the other null
    ''' tests.
    ''' </summary>
    Public Sub SetWhere_Ship_Contact_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_Contact_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
