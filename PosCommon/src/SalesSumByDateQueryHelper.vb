''' <summary>
''' Builds filter criteria for a sales query on top of the query object inherited from
''' BaseQueryHelper, and sets its default ordering on Sale_DT. Each SetWhere method checks its input
''' and, if the input passes, adds one condition on a single column. It adds that condition either
''' through AddCriteria or by filling in a criterion returned by NewQueryCriteria. Input that fails
''' a check is silently ignored rather than raising. All methods write to the same shared query, so
''' calling several of them combines their filters.
''' </summary>
Public Class SalesSumByDateQueryHelper
	Inherits GalriVik.BaseQueryHelper

    Public Sub New()
		' Ordering is set only here; none of the filter methods below change it.
		Me.OrderBy = "Sale_DT"
    End Sub


    ''' <summary>
    ''' Zero is treated as no filter. "0" or "0.00" become 0 under CDbl, so nothing is added, while
    ''' "42" becomes the Decimal 42 and adds sale_id = 42. Null, blank and non-numeric strings are
    ''' also skipped.
    ''' </summary>
    Public Sub SetWhere_sale_id_Equals(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsNumeric(value) Then
                        If CDbl(value) <> 0 Then
                            .AddCriteria("sale_id", CDec(value), "Decimal", DataqueryOps._Equals)
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Unlike the Equals filter, zero is allowed here, so "0" adds sale_id &gt; 0. The value is
    ''' passed on as the original string, not converted with CDec, with "Decimal" given as its type
    ''' name.
    ''' </summary>
    Public Sub SetWhere_sale_id_GreaterThan(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsNumeric(value) Then
                        .AddCriteria("sale_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' An empty list adds nothing. The criterion is filled in place after NewQueryCriteria returns
    ''' it. The strings become the IN values without numeric checks, and no data type is set.
    ''' </summary>
    Public Sub SetWhere_sale_id_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "sale_id"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_sale_id_IsNull()

        ' A null test has no comparison value, so String.Empty fills the value argument.
        m_DataQuery.AddCriteria("sale_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_sale_id_IsNotNull()

        m_DataQuery.AddCriteria("sale_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as the sale_id Equals filter, including skipping a zero value.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_Equals(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsNumeric(value) Then
                        If CDbl(value) <> 0 Then
                            .AddCriteria("Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    Public Sub SetWhere_Sales_NR_GreaterThan(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsNumeric(value) Then
                        .AddCriteria("Sales_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Unlike Sales_NR Equals, a "0" in this list is kept, because no zero check is made.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Sales_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sales_NR_IsNull()

        m_DataQuery.AddCriteria("Sales_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sales_NR_IsNotNull()

        m_DataQuery.AddCriteria("Sales_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IsDate and CDate parse the string using the current culture's date rules. Text that IsDate
    ''' rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_sale_dt_Equals(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsDate(value) Then
                        .AddCriteria("sale_dt", CDate(value), "DateTime", DataqueryOps._Equals)
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Passes True for TruncDateField, so callers of this overload always get the truncation flag
    ''' set.
    ''' </summary>
    Public Sub SetWhere_sale_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_sale_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything is added: if it is null, blank or not a date, nothing
    ''' is, whatever EndValue holds. When both values parse, a Between criterion spans them. If only
    ''' StartValue parses, the filter becomes an equality on StartValue; this covers an EndValue
    ''' that is null, blank or invalid, since IsDate returns False for each.
    ''' </summary>
    Public Sub SetWhere_sale_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        With m_DataQuery
            If (StartValue IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(StartValue.Trim)) Then
                    If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                        Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        dqc.colname = "sale_dt"
                        dqc.value = CDate(StartValue)
                        dqc.Endvalue = CDate(EndValue)
                        ' This branch leaves DataType unset, while the single-date branch below
                        ' sets it to "DateTime".
                        dqc.op = GalriVik.DataqueryOps.Between
                        dqc.TruncDate = TruncDateField
                    Else
                        If IsDate(StartValue) Then
                            Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                            dqc.colname = "sale_dt"
                            dqc.value = CDate(StartValue)
                            dqc.op = GalriVik.DataqueryOps._Equals
                            dqc.TruncDate = TruncDateField
                            dqc.DataType = "DateTime"
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Applies the same checks as SetWhere_sale_dt_Equals but builds the criterion directly, so
    ''' TruncDate is always True here. This matches the single-date path of the Range method when
    ''' its flag is True.
    ''' </summary>
    Public Sub SetWhere_sale_dt_DateTrunc(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsDate(value) Then
                        Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                        dqc.colname = "sale_dt"
                        dqc.value = CDate(value)
                        dqc.op = GalriVik.DataqueryOps._Equals
                        dqc.TruncDate = True
                        dqc.DataType = "DateTime"
                    End If
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Takes a DateTime, so there is no parsing or blank check. Calling this together with
    ''' SetWhere_sale_dt_LessThan adds two separate criteria on sale_dt.
    ''' </summary>
    Public Sub SetWhere_sale_dt_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("sale_dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_sale_dt_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("sale_dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_sale_dt_IsNull()

        ' As with the other null tests, String.Empty only fills the unused value argument.
        m_DataQuery.AddCriteria("sale_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_sale_dt_IsNotNull()

        m_DataQuery.AddCriteria("sale_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is skipped here as with sale_id, so store_id 0 cannot be selected through this method;
    ''' SetWhere_store_id_IN_List does accept "0".
    ''' </summary>
    Public Sub SetWhere_store_id_Equals(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsNumeric(value) Then
                        If CDbl(value) <> 0 Then
                            .AddCriteria("store_id", CDec(value), "Decimal", DataqueryOps._Equals)
                        End If
                    End If
                End If
            End If
        End With
    End Sub
    Public Sub SetWhere_store_id_GreaterThan(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If IsNumeric(value) Then
                        .AddCriteria("store_id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                    End If
                End If
            End If
        End With
    End Sub
    Public Sub SetWhere_store_id_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "store_id"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_store_id_IsNull()

        m_DataQuery.AddCriteria("store_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_store_id_IsNotNull()

        m_DataQuery.AddCriteria("store_id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The value is not trimmed: Trim is used only to reject blank input, so " Y" is passed with
    ''' its leading space.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_Equals(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    .AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as an extra final argument to
    ''' AddCriteria, which the plain Equals filter leaves out.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_Contains(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
                End If
            End If
        End With
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
                End If
            End If
        End With
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Exclude_From_Report_YN_Equals only by that trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(ByVal value As String)
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Searches using the Like or Equals operator depending on the Query option Specified.
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">Use the following 
    ''' 
    ''' E - (DEFAULT)Equals
    ''' SW - Starts with 
    ''' EW - Ends With 
    ''' C - Contains
    ''' ENC - Equals, case insensitive
    ''' </param><remarks></remarks>
    Public Sub SetWhere_Exclude_From_Report_YN(ByVal value As String, ByVal QueryOption As String)
        ' An unrecognised option such as "X" falls through every branch and adds nothing, even
        ' when the value is valid.
        With m_DataQuery
            If (value IsNot Nothing) Then
                If (Not String.IsNullOrEmpty(value.Trim)) Then
                    If (QueryOption = "C") Then
                        .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
                    ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                        .AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
                    ElseIf (QueryOption = "SW") Then
                        .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
                    ElseIf (QueryOption = "EW") Then
                        .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
                    ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                        .AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                    End If
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' As with the numeric lists, an empty list adds nothing and the strings go in exactly as
    ''' given.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Exclude_From_Report_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_IsNull()

        m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()

        m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
