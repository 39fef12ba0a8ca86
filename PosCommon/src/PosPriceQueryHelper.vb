''' <summary>
''' Auto generated Code
''' For Handling Price_data data queries
''' </summary>
Public Class PosPriceQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Every query built by this helper is ordered by Price_ID unless the caller changes OrderBy.
    ''' None of the setters here touch it.
    ''' </summary>
    Public Sub New()
        MyBase.OrderBy = "Price_ID"
    End Sub
#Region "Fields"

    ''' <summary>
    ''' Where Field Price_ID for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_price_id_Equals(ByVal value As [String])

        ' Zero means "no filter": "0", "0.00" and "-0" add no criterion, so a zero price_id cannot
        ' be searched for with Equals. IsNumeric runs before CDbl, so text that is not a number
        ' returns without throwing.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' The value is converted to Decimal first, so "12.50" and "12.5" give the same value,
            ' 12.5.
            MyBase.m_DataQuery.AddCriteria("price_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Price_ID for GreaterThan Condiiton
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_price_id_GreaterThan(ByVal value As [String])
        ' Unlike Equals, zero is accepted here, so "0" adds a GreaterThan criterion against 0. The
        ' text is passed as the string itself, together with the "Decimal" type name.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("price_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where price_id IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_price_id_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' IN criterion.
        If (values.Count > 0) Then
            ' The criterion is made by NewQueryCriteria and then filled in field by field. The
            ' list entries stay strings, and duplicates are not removed here.
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "price_id"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where price_id IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_price_id_IsNull()
        ' IsNull takes no match value from the caller; String.Empty always fills the value
        ' argument.
        Me.m_DataQuery.AddCriteria("price_id", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field price_id IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_price_id_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("price_id", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field start_time_tx for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_start_time_tx_Equals(ByVal value As [String])

        ' IsDate runs before CDate, so unparseable text adds nothing instead of throwing. CDate
        ' reads the text with the current culture, so the same string can give a different date
        ' under other regional settings.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            MyBase.m_DataQuery.AddCriteria("start_time_tx", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Select Records With Date Field Between specified values
    ''' <para>Uses Dates Field between two values and Trunc Field values
    ''' to Match ONLY Date Part
    ''' </para>
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_start_time_tx_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The short overload always passes True, so only the date part of start_time_tx is
        ' compared.
        SetWhere_start_time_tx_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Select Records With Date Field Between specified values
    ''' <para>Uses Dates Field between two values</para>
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField">if False Session has to take care of trunc date value</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_start_time_tx_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank StartValue adds nothing, even when EndValue holds a valid date. The end date
        ' alone never filters.
        If (Not StartValue Is Nothing AndAlso Not [String].IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate guards every CDate call, so text that does not parse is skipped instead of
            ' throwing. IsDate(Nothing) is False, so a missing EndValue falls to the single-date
            ' branch.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
                criteria1.colname = "start_time_tx"
                criteria1.value = CDate(StartValue)
                ' Start and end are stored in the order given. Nothing swaps them when the start
                ' is later than the end.
                criteria1.Endvalue = CDate(EndValue)
                criteria1.op = GalriVik.DataqueryOps.Between
                criteria1.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
                criteria1.colname = "start_time_tx"
                criteria1.value = CDate(StartValue)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = TruncDateField
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches like the single-date branch of the range method, but with TruncDate forced to True
    ''' whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_start_time_tx_DateTrunc(ByVal value As [String])

        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
            criteria1.colname = "start_time_tx"
            criteria1.value = CDate(value)
            criteria1.op = GalriVik.DataqueryOps._Equals
            criteria1.TruncDate = True
            criteria1.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Where Field start_time_tx for Greater Than Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_start_time_tx_GreaterThan(ByVal value As DateTime)
        ' This takes a DateTime, so there is no parsing or blank check. Every call adds a
        ' criterion, DateTime.MinValue included.
        MyBase.m_DataQuery.AddCriteria("start_time_tx", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Where Field start_time_tx for Less than Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_start_time_tx_LessThan(ByVal value As DateTime)
        ' Every call adds a criterion, as there is no blank check on a DateTime.
        MyBase.m_DataQuery.AddCriteria("start_time_tx", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Where start_time_tx IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_start_time_tx_IsNull()
        MyBase.m_DataQuery.AddCriteria("start_time_tx", [String].Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field start_time_tx IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_start_time_tx_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("start_time_tx", [String].Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field end_time_tx for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_end_time_tx_Equals(ByVal value As [String])

        ' Unparseable or blank text adds nothing. Parsing follows the current culture.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            MyBase.m_DataQuery.AddCriteria("end_time_tx", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Select Records With Date Field Between specified values
    ''' <para>Uses Dates Field between two values and Trunc Field values
    ''' to Match ONLY Date Part
    ''' </para>
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_end_time_tx_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The short overload always passes True, so only the date part of end_time_tx is compared.
        SetWhere_end_time_tx_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Select Records With Date Field Between specified values
    ''' <para>Uses Dates Field between two values</para>
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField">if False Session has to take care of trunc date value</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_end_time_tx_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank StartValue adds nothing, even when EndValue holds a valid date.
        If (Not StartValue Is Nothing AndAlso Not [String].IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate guards the conversions, and a missing or unparseable EndValue falls to the
            ' single-date Equals branch.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
                criteria1.colname = "end_time_tx"
                criteria1.value = CDate(StartValue)
                ' Start and end are stored in the order given and are never reordered.
                criteria1.Endvalue = CDate(EndValue)
                criteria1.op = GalriVik.DataqueryOps.Between
                criteria1.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
                criteria1.colname = "end_time_tx"
                criteria1.value = CDate(StartValue)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = TruncDateField
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches like the single-date branch of the range method, with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_end_time_tx_DateTrunc(ByVal value As [String])

        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
            criteria1.colname = "end_time_tx"
            criteria1.value = CDate(value)
            criteria1.op = GalriVik.DataqueryOps._Equals
            criteria1.TruncDate = True
            criteria1.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Where Field end_time_tx for Greater Than Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_end_time_tx_GreaterThan(ByVal value As DateTime)
        ' Every call adds a criterion, as there is no blank check on a DateTime.
        MyBase.m_DataQuery.AddCriteria("end_time_tx", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Where Field end_time_tx for Less than Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_end_time_tx_LessThan(ByVal value As DateTime)
        ' Every call adds a criterion, as there is no blank check on a DateTime.
        MyBase.m_DataQuery.AddCriteria("end_time_tx", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Where end_time_tx IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_end_time_tx_IsNull()
        MyBase.m_DataQuery.AddCriteria("end_time_tx", [String].Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field end_time_tx IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_end_time_tx_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("end_time_tx", [String].Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field amnt_nr for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_amnt_nr_Equals(ByVal value As [String])

        ' An amount of 0 adds no criterion, so records with a zero amount cannot be found through
        ' Equals. Nonzero text is converted to Decimal, so "3.50" becomes 3.5.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            MyBase.m_DataQuery.AddCriteria("amnt_nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Amnt_Nr for GreaterThan Condiiton
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_amnt_nr_GreaterThan(ByVal value As [String])
        ' Zero is accepted here, unlike in Equals. The raw text is passed with the "Decimal" type
        ' name.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("amnt_nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where amnt_nr IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_amnt_nr_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, because Count is read unchecked. An empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "amnt_nr"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where amnt_nr IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_amnt_nr_IsNull()
        Me.m_DataQuery.AddCriteria("amnt_nr", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field Amnt_Nr IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_amnt_nr_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("amnt_nr", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field stuff_we_sell_id for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_stuff_we_sell_id_Equals(ByVal value As [String])

        ' A zero or non-numeric id adds no criterion. Other values are converted to Decimal.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            MyBase.m_DataQuery.AddCriteria("stuff_we_sell_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Stuff_We_Sell_ID for GreaterThan Condiiton
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_stuff_we_sell_id_GreaterThan(ByVal value As [String])
        ' Zero is accepted here, unlike in Equals, and the raw text is passed.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("stuff_we_sell_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where stuff_we_sell_id IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_stuff_we_sell_id_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "stuff_we_sell_id"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where stuff_we_sell_id IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_stuff_we_sell_id_IsNull()
        Me.m_DataQuery.AddCriteria("stuff_we_sell_id", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field stuff_we_sell_id IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_stuff_we_sell_id_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("stuff_we_sell_id", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field ref_price_cd for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_ref_price_cd_Equals(ByVal value As [String])

        ' This is the case-sensitive form, with no trailing flag, unlike EqualsNoCase, which
        ' passes True. The original string, not the trimmed one, is matched.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            MyBase.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Where Field ref_price_cd for Contains Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ref_price_cd_Contains(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is the same flag EqualsNoCase passes, and Contains, StartsWith and
            ' EndsWith all set it.
            Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Where Field ref_price_cd for StartsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ref_price_cd_StartsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field ref_price_cd for EndsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ref_price_cd_EndsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field ref_price_cd for Equals with NO case
    ''' <para>Ignore the case </para>
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ref_price_cd_EqualsNoCase(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Differs from the Equals method only by the trailing True.
            Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query using user specified parameter
    ''' <para>QueryOption value values follows
    ''' <para>C - Contains</para>
    ''' <para>E - Equals</para>
    ''' <para>SW - Starts With</para>
    ''' <para>EW - Ends with</para>
    ''' <para>ENC - Equals no case</para>
    ''' </para>
    ''' </summary>
    ''' <param name="value">Value of match</param>
    ''' <param name="QueryOption">Query Type</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ref_price_cd(ByVal value As [String], ByVal QueryOption As String)
        ' The blank test uses a trimmed copy, but the criterion gets the untrimmed value, so " A1
        ' " is matched with its spaces.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Only the exact strings "C", "E", "SW", "EW" and "ENC" are matched. Any other option,
            ' such as "X", adds no criterion and returns without an error.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then  '20081021 As String.Empty will return True if else allowed
                Me.m_DataQuery.AddCriteria("ref_price_cd", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where ref_price_cd IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ref_price_cd_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "ref_price_cd"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where ref_price_cd IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_ref_price_cd_IsNull()
        Me.m_DataQuery.AddCriteria("ref_price_cd", [String].Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field ref_price_cd IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_ref_price_cd_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("ref_price_cd", [String].Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field activ_yn for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_activ_yn_Equals(ByVal value As [String])

        ' Any non-blank text is accepted, and no fixed set of values is enforced here. The match
        ' is case-sensitive, while EqualsNoCase passes True.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            MyBase.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Where Field activ_yn for Contains Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_activ_yn_Contains(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Where Field activ_yn for StartsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_activ_yn_StartsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field activ_yn for EndsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_activ_yn_EndsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field activ_yn for Equals with NO case
    ''' <para>Ignore the case </para>
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_activ_yn_EqualsNoCase(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query using user specified parameter
    ''' <para>QueryOption value values follows
    ''' <para>C - Contains</para>
    ''' <para>E - Equals</para>
    ''' <para>SW - Starts With</para>
    ''' <para>EW - Ends with</para>
    ''' <para>ENC - Equals no case</para>
    ''' </para>
    ''' </summary>
    ''' <param name="value">Value of match</param>
    ''' <param name="QueryOption">Query Type</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_activ_yn(ByVal value As [String], ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Any option other than C, E, SW, EW or ENC adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then  '20081021 As String.Empty will return True if else allowed
                Me.m_DataQuery.AddCriteria("activ_yn", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where activ_yn IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_activ_yn_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "activ_yn"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where activ_yn IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_activ_yn_IsNull()
        Me.m_DataQuery.AddCriteria("activ_yn", [String].Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field activ_yn IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_activ_yn_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("activ_yn", [String].Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field change_dt for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_change_dt_Equals(ByVal value As [String])

        ' Unparseable or blank text adds nothing. Parsing follows the current culture.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            MyBase.m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Select Records With Date Field Between specified values
    ''' <para>Uses Dates Field between two values and Trunc Field values
    ''' to Match ONLY Date Part
    ''' </para>
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The short overload always passes True, so only the date part of change_dt is compared.
        SetWhere_change_dt_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Select Records With Date Field Between specified values
    ''' <para>Uses Dates Field between two values</para>
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <param name="TruncDateField">if False Session has to take care of trunc date value</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank StartValue adds nothing, even when EndValue holds a valid date.
        If (Not StartValue Is Nothing AndAlso Not [String].IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate guards the conversions, and a missing or unparseable EndValue falls to the
            ' single-date Equals branch.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
                criteria1.colname = "change_dt"
                criteria1.value = CDate(StartValue)
                ' Start and end are stored in the order given and are never reordered.
                criteria1.Endvalue = CDate(EndValue)
                criteria1.op = GalriVik.DataqueryOps.Between
                criteria1.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
                criteria1.colname = "change_dt"
                criteria1.value = CDate(StartValue)
                criteria1.op = GalriVik.DataqueryOps._Equals
                criteria1.TruncDate = TruncDateField
                criteria1.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches like the single-date branch of the range method, with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As [String])

        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim criteria1 As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria()
            criteria1.colname = "change_dt"
            criteria1.value = CDate(value)
            criteria1.op = GalriVik.DataqueryOps._Equals
            criteria1.TruncDate = True
            criteria1.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Where Field change_dt for Greater Than Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As DateTime)
        ' Every call adds a criterion, as there is no blank check on a DateTime.
        MyBase.m_DataQuery.AddCriteria("change_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Where Field change_dt for Less than Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_change_dt_LessThan(ByVal value As DateTime)
        ' Every call adds a criterion, as there is no blank check on a DateTime.
        MyBase.m_DataQuery.AddCriteria("change_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Where change_dt IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_change_dt_IsNull()
        MyBase.m_DataQuery.AddCriteria("change_dt", [String].Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field change_dt IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_change_dt_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("change_dt", [String].Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field Store_ID for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As [String])

        ' Store_ID is filtered as a string, so "0" is a valid match here, unlike the numeric
        ' columns, where Equals ignores zero.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            MyBase.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Where Field Store_ID for Contains Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_Contains(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Where Field Store_ID for StartsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_StartsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Store_ID for EndsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_EndsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Store_ID for Equals with NO case
    ''' <para>Ignore the case </para>
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_EqualsNoCase(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query using user specified parameter
    ''' <para>QueryOption value values follows
    ''' <para>C - Contains</para>
    ''' <para>E - Equals</para>
    ''' <para>SW - Starts With</para>
    ''' <para>EW - Ends with</para>
    ''' <para>ENC - Equals no case</para>
    ''' </para>
    ''' </summary>
    ''' <param name="value">Value of match</param>
    ''' <param name="QueryOption">Query Type</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID(ByVal value As [String], ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Any option other than C, E, SW, EW or ENC adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then  '20081021 As String.Empty will return True if else allowed
                Me.m_DataQuery.AddCriteria("Store_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where Store_ID IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "Store_ID"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where Store_ID IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", [String].Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field Store_ID IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Store_ID_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Store_ID", [String].Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field mix_match_id for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_mix_match_id_Equals(ByVal value As [String])

        ' A zero or non-numeric mix_match_id adds no criterion. Other values are converted to
        ' Decimal.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            MyBase.m_DataQuery.AddCriteria("mix_match_id", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Mix_Match_ID for GreaterThan Condiiton
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_mix_match_id_GreaterThan(ByVal value As [String])
        ' Zero is accepted here, unlike in Equals, and the raw text is passed.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("mix_match_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where mix_match_id IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_mix_match_id_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "mix_match_id"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where mix_match_id IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_mix_match_id_IsNull()
        Me.m_DataQuery.AddCriteria("mix_match_id", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field Mix_Match_ID IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_mix_match_id_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("mix_match_id", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field Ref_Discount_CD for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Discount_CD_Equals(ByVal value As [String])

        ' The match is case-sensitive, and the untrimmed value is passed.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            MyBase.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Where Field Ref_Discount_CD for Contains Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Discount_CD_Contains(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Where Field Ref_Discount_CD for StartsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Discount_CD_StartsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Ref_Discount_CD for EndsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Discount_CD_EndsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Ref_Discount_CD for Equals with NO case
    ''' <para>Ignore the case </para>
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Discount_CD_EqualsNoCase(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query using user specified parameter
    ''' <para>QueryOption value values follows
    ''' <para>C - Contains</para>
    ''' <para>E - Equals</para>
    ''' <para>SW - Starts With</para>
    ''' <para>EW - Ends with</para>
    ''' <para>ENC - Equals no case</para>
    ''' </para>
    ''' </summary>
    ''' <param name="value">Value of match</param>
    ''' <param name="QueryOption">Query Type</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Discount_CD(ByVal value As [String], ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Any option other than C, E, SW, EW or ENC adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then  '20081021 As String.Empty will return True if else allowed
                Me.m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where Ref_Discount_CD IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Discount_CD_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "Ref_Discount_CD"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where Ref_Discount_CD IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Discount_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Discount_CD", [String].Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field Ref_Discount_CD IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Discount_CD_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Ref_Discount_CD", [String].Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field Max_Discount_NR for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Max_Discount_NR_Equals(ByVal value As [String])

        ' A maximum discount of 0 adds no criterion, so records with a zero Max_Discount_NR cannot
        ' be found through Equals.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            MyBase.m_DataQuery.AddCriteria("Max_Discount_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Max_Discount_NR for GreaterThan Condiiton
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Max_Discount_NR_GreaterThan(ByVal value As [String])
        ' Zero is accepted here, so "0" adds a GreaterThan criterion against 0.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Max_Discount_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where Max_Discount_NR IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Max_Discount_NR_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "Max_Discount_NR"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where Max_Discount_NR IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Max_Discount_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Max_Discount_NR", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field Max_Discount_NR IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Max_Discount_NR_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Max_Discount_NR", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field Ref_Cust_Group_ID for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_Equals(ByVal value As [String])

        ' A zero or non-numeric group id adds no criterion. Other values are converted to Decimal.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            MyBase.m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Ref_Cust_Group_ID for GreaterThan Condiiton
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(ByVal value As [String])
        ' Zero is accepted here, unlike in Equals, and the raw text is passed.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where Ref_Cust_Group_ID IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "Ref_Cust_Group_ID"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where Ref_Cust_Group_ID IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Cust_Group_ID", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field Ref_Cust_Group_ID IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Ref_Cust_Group_ID", [String].Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field Formula_TX for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Formula_TX_Equals(ByVal value As [String])

        ' The match is case-sensitive, and the untrimmed value is passed.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            MyBase.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Where Field Formula_TX for Contains Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Formula_TX_Contains(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Where Field Formula_TX for StartsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Formula_TX_StartsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Formula_TX for EndsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Formula_TX_EndsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field Formula_TX for Equals with NO case
    ''' <para>Ignore the case </para>
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Formula_TX_EqualsNoCase(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query using user specified parameter
    ''' <para>QueryOption value values follows
    ''' <para>C - Contains</para>
    ''' <para>E - Equals</para>
    ''' <para>SW - Starts With</para>
    ''' <para>EW - Ends with</para>
    ''' <para>ENC - Equals no case</para>
    ''' </para>
    ''' </summary>
    ''' <param name="value">Value of match</param>
    ''' <param name="QueryOption">Query Type</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Formula_TX(ByVal value As [String], ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Any option other than C, E, SW, EW or ENC adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then  '20081021 As String.Empty will return True if else allowed
                Me.m_DataQuery.AddCriteria("Formula_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where Formula_TX IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Formula_TX_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "Formula_TX"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where Formula_TX IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Formula_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Formula_TX", [String].Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field Formula_TX IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_Formula_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Formula_TX", [String].Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field PriceLevelName for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_PriceLevelName_Equals(ByVal value As [String])

        ' The match is case-sensitive, and the untrimmed value is passed.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            MyBase.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Where Field PriceLevelName for Contains Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelName_Contains(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Where Field PriceLevelName for StartsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelName_StartsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field PriceLevelName for EndsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelName_EndsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field PriceLevelName for Equals with NO case
    ''' <para>Ignore the case </para>
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelName_EqualsNoCase(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query using user specified parameter
    ''' <para>QueryOption value values follows
    ''' <para>C - Contains</para>
    ''' <para>E - Equals</para>
    ''' <para>SW - Starts With</para>
    ''' <para>EW - Ends with</para>
    ''' <para>ENC - Equals no case</para>
    ''' </para>
    ''' </summary>
    ''' <param name="value">Value of match</param>
    ''' <param name="QueryOption">Query Type</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelName(ByVal value As [String], ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Any option other than C, E, SW, EW or ENC adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then  '20081021 As String.Empty will return True if else allowed
                Me.m_DataQuery.AddCriteria("PriceLevelName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where PriceLevelName IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelName_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "PriceLevelName"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where PriceLevelName IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_PriceLevelName_IsNull()
        Me.m_DataQuery.AddCriteria("PriceLevelName", [String].Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field PriceLevelName IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_PriceLevelName_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("PriceLevelName", [String].Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Where Field PriceLevelColor for Equal Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_PriceLevelColor_Equals(ByVal value As [String])

        ' The match is case-sensitive, and the untrimmed value is passed.
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            MyBase.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Where Field PriceLevelColor for Contains Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelColor_Contains(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Where Field PriceLevelColor for StartsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelColor_StartsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field PriceLevelColor for EndsWith Condition
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelColor_EndsWith(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where Field PriceLevelColor for Equals with NO case
    ''' <para>Ignore the case </para>
    ''' </summary>
    ''' <param name="value">Value of Match</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelColor_EqualsNoCase(ByVal value As [String])
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Query using user specified parameter
    ''' <para>QueryOption value values follows
    ''' <para>C - Contains</para>
    ''' <para>E - Equals</para>
    ''' <para>SW - Starts With</para>
    ''' <para>EW - Ends with</para>
    ''' <para>ENC - Equals no case</para>
    ''' </para>
    ''' </summary>
    ''' <param name="value">Value of match</param>
    ''' <param name="QueryOption">Query Type</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelColor(ByVal value As [String], ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim())) Then
            ' Any option other than C, E, SW, EW or ENC adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then  '20081021 As String.Empty will return True if else allowed
                Me.m_DataQuery.AddCriteria("PriceLevelColor", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Query using IN Operators
    '''  Where PriceLevelColor IN (values)
    ''' </summary>
    ''' <param name="values">List of values</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PriceLevelColor_IN_List(ByVal values As List(Of [String]))
        ' values must not be Nothing, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim WhereCriteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()

            WhereCriteria.colname = "PriceLevelColor"
            WhereCriteria.op = GalriVik.DataqueryOps.InQuery
            WhereCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Where PriceLevelColor IS NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_PriceLevelColor_IsNull()
        Me.m_DataQuery.AddCriteria("PriceLevelColor", [String].Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Where Field PriceLevelColor IS Not NULL
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Public Sub SetWhere_PriceLevelColor_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("PriceLevelColor", [String].Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
