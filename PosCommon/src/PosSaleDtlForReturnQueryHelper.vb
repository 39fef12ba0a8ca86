Imports GalriVik

''' <summary>
''' Builds filter criteria on sale detail lines for the return screens. Each SetWhere call adds one
''' criterion to m_DataQuery from BaseQueryHelper. Nothing in this class removes a criterion once it
''' has been added.
''' </summary>
Public Class PosSaleDtlForReturnQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()
        ' Rows come back ordered by Sale_Dtl_ID unless a caller changes OrderBy later.
        MyBase.OrderBy = "Sale_Dtl_ID"
    End Sub

    ''' <summary>
    ''' Adds an equality test on Unit_Price_NR only for non-blank, numeric, non-zero text. Any other
    ''' input adds nothing, so this method can never filter for a price of zero.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' The OrElse checks run left to right and stop at the first True. That order keeps
            ' Trim from running on Nothing and lets CDbl see only text IsNumeric accepted. "12.50"
            ' adds Unit_Price_NR = 12.5 as a Decimal, while "0", "0.00" and "abc" add nothing. A
            ' number past Decimal's range, such as 1E30, passes IsNumeric and CDbl but makes CDec
            ' throw.
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, zero passes here, so "0" adds Unit_Price_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            ' The text goes in unconverted, not as the Decimal the Equals method sends, so " 5 "
            ' reaches AddCriteria with its spaces.
            Me.m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        ' Is_Null compares against no value, so String.Empty only fills the value argument.
        Me.m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Only Nothing and all-blank text are refused. Any other text, including "Y " with a trailing
    ''' space, is used exactly as passed.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            ' Trim is used only for the blank test, so the untrimmed value is what gets compared.
            ' No fifth argument is passed, which is what sets this apart from the EqualsNoCase
            ' method.
            Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_errcrct_ny_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' Passes True as the fifth argument, the same flag the EqualsNoCase method uses.
            Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_errcrct_ny_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' Passes the same True flag as Contains.
            Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_errcrct_ny_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' Passes the same True flag as Contains.
            Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to the Equals method except for the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            ' This line differs from the Equals method only in the True argument.
            Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a code: "C", "E", "SW", "EW" or "ENC". An empty or Nothing code
    ''' means plain equals, and any other code adds no criterion and raises no error. A blank value
    ''' adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                ' Contains, with the True flag.
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption lands in this case. VB compares a Nothing string
                ' as equal to String.Empty, and Select Case runs only the first Case that matches.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals)
                ' Starts with, with the True flag.
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.Startswith, True)
                ' Ends with, with the True flag.
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps.EndsWith, True)
                ' Only "ENC" reaches this branch, because String.Empty already matched the "E"
                ' case above.
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("errcrct_ny", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_errcrct_ny_IsNull()
        Me.m_DataQuery.AddCriteria("errcrct_ny", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as the errcrct_ny Equals method. Blank or Nothing adds nothing, and other text is
    ''' passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The True flag is passed, as with EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the Equals method, plus the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the errcrct_ny dispatcher. An empty or Nothing code gives plain equals,
    ''' and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption stops here, because Select Case takes the first
                ' match.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC", since the case above already takes String.Empty.
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing. A price of zero cannot be filtered through
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_old_price_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' The value goes in as a Decimal. "9.99" gives old_price = 9.99.
            Me.m_DataQuery.AddCriteria("old_price", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted here, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_old_price_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            ' The raw text is passed, not a Decimal.
            Me.m_DataQuery.AddCriteria("old_price", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_old_price_IsNull()
        Me.m_DataQuery.AddCriteria("old_price", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so "0" does not select rows that have no
    ''' parent.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' The key goes in as a Decimal. "42" gives Parent_POS_Sale_Dtl_ID = 42.
            Me.m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, so "0" adds Parent_POS_Sale_Dtl_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            ' The raw text is passed, not a Decimal.
            Me.m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so a rate of zero cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_pcnt_nr_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "7.5" gives pcnt_nr = 7.5 as a Decimal.
            Me.m_DataQuery.AddCriteria("pcnt_nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_pcnt_nr_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("pcnt_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_pcnt_nr_IsNull()
        Me.m_DataQuery.AddCriteria("pcnt_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "42" gives POS_Sale_Dtl_ID = 42 as a Decimal.
            Me.m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        Me.m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so a sold quantity of zero cannot be matched.
    ''' "-1" still passes, because only zero is refused.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "2" gives Qty_Sold_NR = 2 as a Decimal.
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted here, so "0" adds Qty_Sold_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. Other text is compared untrimmed, with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The True flag is passed.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. Scanned text is compared exactly as passed, spaces included.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Scan_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. A code with leading zeros or spaces is compared exactly as
    ''' passed.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Sku_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_stuff_we_sell_id_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("stuff_we_sell_id", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_stuff_we_sell_id_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("stuff_we_sell_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_stuff_we_sell_id_IsNull()
        Me.m_DataQuery.AddCriteria("stuff_we_sell_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The flag is compared as a string, untrimmed.
    ''' </summary>
    Public Sub SetWhere_tax_ny_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_tax_ny_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_tax_ny_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_tax_ny_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_tax_ny_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_tax_ny(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("tax_ny", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_tax_ny_IsNull()
        Me.m_DataQuery.AddCriteria("tax_ny", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so an amount of zero cannot be matched.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "3.25" gives amnt_nr = 3.25 as a Decimal.
            Me.m_DataQuery.AddCriteria("amnt_nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_amnt_nr_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("amnt_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_amnt_nr_IsNull()
        Me.m_DataQuery.AddCriteria("amnt_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing. This is the column the constructor orders by.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Account_Tx_IsNull()
        Me.m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The flag is compared as a string, untrimmed.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        Me.m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The flag is compared as a string, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_reg_sell_price_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("reg_sell_price", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_reg_sell_price_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("reg_sell_price", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_reg_sell_price_IsNull()
        Me.m_DataQuery.AddCriteria("reg_sell_price", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Sale_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so "0" does not select lines with a zero
    ''' returned_id.
    ''' </summary>
    Public Sub SetWhere_returned_id_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("returned_id", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, so "0" adds returned_id &gt; 0.
    ''' </summary>
    Public Sub SetWhere_returned_id_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("returned_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_returned_id_IsNull()
        Me.m_DataQuery.AddCriteria("returned_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so lines with nothing returned cannot be found
    ''' through this method.
    ''' </summary>
    Public Sub SetWhere_Qty_Returned_Nr_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "1" gives Qty_Returned_Nr = 1 as a Decimal.
            Me.m_DataQuery.AddCriteria("Qty_Returned_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, so "0" adds Qty_Returned_Nr &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Qty_Returned_Nr_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Qty_Returned_Nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Qty_Returned_Nr_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_Returned_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsDate runs before CDate, so text that is not a date adds nothing instead of throwing. CDate
    ''' reads the text using the current culture, so the day and month order depends on the
    ''' machine's settings.
    ''' </summary>
    Public Sub SetWhere_change_dt_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsDate(value) = False) Then
            ' Unlike the DateTrunc method, no TruncDate flag is set here.
            Me.m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' With no TruncDateField argument, the three-argument overload is called with True.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        'When TruncDateField is not passed - assume calling for greater than or equals to and less than or equals to start and end values
        SetWhere_change_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue is tested for blank. A blank start adds nothing even when EndValue holds a
    ''' date.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'If value is nothing return no filtering condition
        If Not (StartValue Is Nothing _
            OrElse String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Both ends must pass IsDate to get Between. EndValue is only tested with IsDate, so
            ' Nothing, blank or bad text sends the call to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qcriteria As DataQueryCriteria
                ' Unlike the other setters, no AddCriteria call is made. The criterion is filled
                ' in on the object NewQueryCriteria hands back.
                qcriteria = Me.m_DataQuery.NewQueryCriteria
                qcriteria.colname = "change_dt"
                qcriteria.value = CDate(StartValue)
                ' Start and end are stored in the order given and are never swapped.
                qcriteria.Endvalue = CDate(EndValue)
                qcriteria.op = DataqueryOps.Between
                ' The caller's flag is used, and the two-argument overload passes True.
                qcriteria.TruncDate = TruncDateField  'When TruncDateField is passed to control use of TruncDate
            ElseIf IsDate(StartValue) Then
                Dim qcriteria As DataQueryCriteria
                qcriteria = Me.m_DataQuery.NewQueryCriteria
                qcriteria.colname = "change_dt"
                qcriteria.value = CDate(StartValue)
                qcriteria.op = DataqueryOps._Equals
                qcriteria.TruncDate = TruncDateField
                ' DataType is set only in this branch. The Between branch leaves it as
                ' NewQueryCriteria returned it.
                qcriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on change_dt that always sets TruncDate to True. Blank or non-date text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsDate(value) = False) Then
            Dim qcriteria As DataQueryCriteria
            ' Filled in on the object NewQueryCriteria returns, with no AddCriteria call, as in
            ' the Range method.
            qcriteria = Me.m_DataQuery.NewQueryCriteria
            qcriteria.colname = "change_dt"
            qcriteria.value = CDate(value)
            qcriteria.op = DataqueryOps._Equals
            qcriteria.TruncDate = True
            qcriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Date is a value type, so there is no blank check. Passing Nothing gives Date's default
    ''' value.
    ''' </summary>
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as GreaterThan, with no blank check.
    ''' </summary>
    Public Sub SetWhere_change_dt_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("change_dt", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Adds its criterion on every call.
    ''' </summary>
    Public Sub SetWhere_change_dt_IsNull()
        Me.m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The flag is compared as a string, untrimmed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "3" gives Store_ID = 3 as a Decimal.
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_NR_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Mix_Match_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_Qty_NR_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Mix_Match_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Mix_Match_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Mix_Match_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so a line price of zero cannot be matched.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing. Tax2_ID through Tax6_ID below follow the same
    ''' rules.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "4" gives Tax1_ID = 4 as a Decimal.
            Me.m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals, and the text is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax1_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax2_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax4_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax5_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same rules as Tax1_ID.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax6_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so a returned amount of zero cannot be
    ''' matched.
    ''' </summary>
    Public Sub SetWhere_Dol_Returned_Nr_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Dol_Returned_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, so "0" adds Dol_Returned_Nr &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Dol_Returned_Nr_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Dol_Returned_Nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Dol_Returned_Nr_IsNull()
        Me.m_DataQuery.AddCriteria("Dol_Returned_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. Other text is compared untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_Level_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_Level_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_Level_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so "0" cannot select lines stored with a zero
    ''' customer.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "1001" gives Cust_ID = 1001 as a Decimal.
            Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Cust_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Discount_Item_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Discount_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Discount_Item_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Discount_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Discount_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Discount_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. Other text is compared untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. Other text is compared untrimmed.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The True flag is passed.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. The True flag is passed.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Modifiers_TX_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_CD_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_CD_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_CD_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Ref_Discount_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Discount_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Modifiers_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Max_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Max_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Max_Discount_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Max_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsDate runs before CDate, so non-date text adds nothing. Parsing follows the current
    ''' culture, and no TruncDate flag is set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsDate(value) = False) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' With no TruncDateField argument, the three-argument overload is called with True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        'When TruncDateField is not passed - assume calling for greater than or equals to and less than or equals to start and end values
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same rules as the change_dt Range method. Only a blank start is refused, and a bad or
    ''' missing end falls back to equality on the start.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'If value is nothing return no filtering condition
        If Not (StartValue Is Nothing _
            OrElse String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Between is used only when both ends pass IsDate. The ends are never swapped.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qcriteria As DataQueryCriteria
                ' No AddCriteria call is made. The criterion is set on the object NewQueryCriteria
                ' returns.
                qcriteria = Me.m_DataQuery.NewQueryCriteria
                qcriteria.colname = "Creat_DT"
                qcriteria.value = CDate(StartValue)
                qcriteria.Endvalue = CDate(EndValue)
                qcriteria.op = DataqueryOps.Between
                qcriteria.TruncDate = TruncDateField  'When TruncDateField is passed to control use of TruncDate
            ElseIf IsDate(StartValue) Then
                Dim qcriteria As DataQueryCriteria
                qcriteria = Me.m_DataQuery.NewQueryCriteria
                qcriteria.colname = "Creat_DT"
                qcriteria.value = CDate(StartValue)
                qcriteria.op = DataqueryOps._Equals
                qcriteria.TruncDate = TruncDateField
                ' Set in this branch only, as in the change_dt Range method.
                qcriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT that always sets TruncDate to True. Blank or non-date text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsDate(value) = False) Then
            Dim qcriteria As DataQueryCriteria
            qcriteria = Me.m_DataQuery.NewQueryCriteria
            qcriteria.colname = "Creat_DT"
            qcriteria.value = CDate(value)
            qcriteria.op = DataqueryOps._Equals
            qcriteria.TruncDate = True
            qcriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' No blank check is possible on a Date, and Nothing arrives as Date's default value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Same as GreaterThan, with no blank check.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing, so a tare of zero cannot be matched.
    ''' </summary>
    Public Sub SetWhere_Tare_Wght_NR_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Tare_Wght_NR_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tare_Wght_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. Other text is compared untrimmed.
    ''' </summary>
    Public Sub SetWhere_Weight_Status_CD_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Weight_Status_CD_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Weight_Status_CD_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Weight_Status_CD_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Weight_Status_CD_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Weight_Status_CD(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Weight_Status_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Weight_Status_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Weight_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Blank or Nothing adds nothing. Other text is compared untrimmed.
    ''' </summary>
    Public Sub SetWhere_Custom_TX_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Custom_TX_Contains(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_TX_StartsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_TX_EndsWith(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_TX_EqualsNoCase(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other string dispatchers.
    ''' </summary>
    Public Sub SetWhere_Custom_TX(ByVal value As String, ByVal QueryOption As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                ) Then
            'query for string, if any of the if statements are equal to =
            'all cases will be considered
            Select Case QueryOption
                Case "C"
                    'contains
                    Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing code stops here.
                Case "E", String.Empty
                    '= equals
                    Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    'starts with
                    Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.Startswith, True)
                Case "EW"
                    'ends with
                    Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only with "ENC".
                Case "ENC", String.Empty
                    '= equals with No Case
                    Me.m_DataQuery.AddCriteria("Custom_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Custom_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Custom_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            ' "12" gives Dept_ID = 12 as a Decimal.
            Me.m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Zero, blank and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
                OrElse String.IsNullOrEmpty(value.Trim) _
                OrElse IsNumeric(value) = False _
                OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        'If value is nothing return no filtering condition
        If Not (value Is Nothing _
            OrElse String.IsNullOrEmpty(value.Trim) _
            OrElse IsNumeric(value) = False) Then
            Me.m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
End Class
