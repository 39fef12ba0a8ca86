''' <summary>
''' Builds filter conditions for a query over tax rows with the columns TAX_ID, TAX_CODE,
''' DESCRIPTION, TAX_RATE, Min_Taxable_NR, Store_ID and change_dt, working through the query object
''' inherited from GalriVik.BaseQueryHelper. Each SetWhere_ call hands at most one condition to that
''' shared object, either through AddCriteria or by filling in a criteria object from
''' NewQueryCriteria, so a caller combines filters by making several calls on one instance. Most
''' methods first check their string input and do nothing at all when it is null, blank, or not a
''' number or date. Numeric columns are tagged "Decimal", text columns "String" and change_dt
''' "DateTime".
''' </summary>
Public Class TaxStoreQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Numeric equality filter, with "0" treated as no filter. For "12" the checks pass and the
    ''' decimal 12 is added as an equality condition. For "0" or "0.00", IsNumeric passes but value
    ''' &lt;&gt; 0 is False, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_TAX_ID_Equals(ByVal value As String)
        ' The order of these tests matters, because AndAlso stops at the first False. The null
        ' test must come before Trim, or Trim throws NullReferenceException. IsNumeric must come
        ' before the comparison with 0, or a string such as "abc" would fail when it is converted
        ' to a number. Whitespace-only input such as "   " is rejected by the trimmed check.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("TAX_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method, this one does not reject zero, so "0" adds a "greater than 0"
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_TAX_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The raw string, not CDec(value), is passed here, with "Decimal" as the type tag. Any
            ' conversion is left to AddCriteria.
            m_DataQuery.AddCriteria("TAX_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A null list throws on values.Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_TAX_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from the DataQuery property, while the other methods use
            ' the m_DataQuery field. It is filled with the column, the InQuery operator and the
            ' caller's list as its static values. The list object itself is assigned, so later
            ' changes the caller makes to that list are visible through StaticInValues.
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With Criteria
                .colname = "TAX_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull take no operand; String.Empty only fills the value argument of
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_TAX_ID_IsNull()
        m_DataQuery.AddCriteria("TAX_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_TAX_ID_IsNotNull()
        m_DataQuery.AddCriteria("TAX_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text filters pass the untrimmed value, so " AB " is matched with its spaces, although blank
    ''' input is still skipped.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The trailing True is passed to AddCriteria for the Contains, StartsWith, EndsWith and
    ''' EqualsNoCase variants. Only plain Equals leaves it out.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_TAX_CODE_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_TAX_CODE_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This matches Equals except for the extra True argument, which is the only thing that sets it
    ''' apart.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' QueryOption selects the operator: "C" for contains, "E" or empty for plain equality, "SW"
    ''' for starts-with, "EW" for ends-with and "ENC" for equality with the True flag. Comparison
    ''' with = is exact, so "c" or "sw" match no branch and add nothing, and so does a null
    ''' QueryOption that is not equal to String.Empty.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("TAX_CODE", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same list-filter pattern as for TAX_ID, applied to TAX_CODE: a null list throws, and an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_TAX_CODE_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With Criteria
                .colname = "TAX_CODE"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_TAX_CODE_IsNull()
        m_DataQuery.AddCriteria("TAX_CODE", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_TAX_CODE_IsNotNull()
        m_DataQuery.AddCriteria("TAX_CODE", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The DESCRIPTION filters repeat the TAX_CODE ones. Blank input is skipped and the value is
    ''' passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_DESCRIPTION_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_DESCRIPTION_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_DESCRIPTION_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_DESCRIPTION_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_DESCRIPTION_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same option codes and branch order as SetWhere_TAX_CODE, applied to DESCRIPTION.
    ''' </summary>
    Public Sub SetWhere_DESCRIPTION(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("DESCRIPTION", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_DESCRIPTION_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With Criteria
                .colname = "DESCRIPTION"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_DESCRIPTION_IsNull()
        m_DataQuery.AddCriteria("DESCRIPTION", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_DESCRIPTION_IsNotNull()
        m_DataQuery.AddCriteria("DESCRIPTION", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Like TAX_ID, zero is treated as no filter, so a rate of 0 can't be matched with this method.
    ''' </summary>
    Public Sub SetWhere_TAX_RATE_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("TAX_RATE", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The numeric string is passed unconverted. "0" is accepted and gives "greater than 0".
    ''' </summary>
    Public Sub SetWhere_TAX_RATE_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("TAX_RATE", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_TAX_RATE_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With Criteria
                .colname = "TAX_RATE"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_TAX_RATE_IsNull()
        m_DataQuery.AddCriteria("TAX_RATE", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_TAX_RATE_IsNotNull()
        m_DataQuery.AddCriteria("TAX_RATE", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Min_Taxable_NR follows the same rules as the other Decimal columns. A value of "0" is
    ''' skipped here but accepted by GreaterThan.
    ''' </summary>
    Public Sub SetWhere_Min_Taxable_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Min_Taxable_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Min_Taxable_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Taxable_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Min_Taxable_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With Criteria
                .colname = "Min_Taxable_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Min_Taxable_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Taxable_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Min_Taxable_NR_IsNotNull()
        m_DataQuery.AddCriteria("Min_Taxable_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Store_ID "0" adds no condition. Any other numeric string is converted with CDec before it is
    ''' passed on.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            With Criteria
                .colname = "Store_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate guards the conversion, so CDate never sees text that can't be read as a date.
    ''' </summary>
    Public Sub SetWhere_change_dt_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This shorter overload always asks for date truncation by passing True.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_change_dt_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue decides whether anything happens at all. If it is null or blank, no condition is
    ''' added, even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_change_dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' If both values read as dates, a Between condition is set up with the start as value
            ' and the end as Endvalue. IsDate on a null or non-date EndValue is False, which sends
            ' the call to the start-only branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "change_dt"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "change_dt"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' This always sets TruncDate to True; the two overloads of SetWhere_change_dt_Range are used
    ''' to choose that flag.
    ''' </summary>
    Public Sub SetWhere_change_dt_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "change_dt"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' The parameter is already a Date, so no input checks are needed and CDate returns it
    ''' unchanged. A condition is always added, even for the default Date value.
    ''' </summary>
    Public Sub SetWhere_change_dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_change_dt_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("change_dt", CDate(value), "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' change_dt uses the same operand-free pattern as the other IsNull and IsNotNull methods, with
    ''' the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_change_dt_IsNull()
        m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_change_dt_IsNotNull()
        m_DataQuery.AddCriteria("change_dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
