' Builds filter conditions for a query over department sales totals, with one group of methods per
' column, each turning caller input into a condition on the inherited data query. Numeric columns
' share one pattern: text input is checked with IsNumeric and, for equality, converted with CDec.
' The Dept text column adds pattern operators and a dispatcher driven by a short code. Sale_DT
' accepts single dates, ranges and truncated matches. Every call writes into the same inherited
' query object, so successive calls accumulate conditions, and a call whose input fails validation
' changes nothing.
Imports GalriVik

''' <summary>
''' Keeps no fields of its own; every method writes into the query state reached through m_DataQuery
''' or DataQuery, both inherited from BaseQueryHelper.
''' </summary>
Public Class V_DeptSalesTotalQueryHelper
    Inherits BaseQueryHelper

#Region "Query Code for Dol_Sold_Nr"

    Public Sub SetWhere_Dol_Sold_Nr_Equals(ByVal value As String)
        ' The checks run left to right with AndAlso, so Trim is only called on a non-null value
        ' and CDbl only on text that IsNumeric accepted. A value that parses to zero is skipped:
        ' "0" or "0.00" adds no condition, while "-5" adds Dol_Sold_Nr equal to the Decimal -5.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dol_Sold_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Dol_Sold_Nr_GreaterThan(ByVal value As String)
        ' Unlike the equality filter, zero passes here. The text itself, not a converted Decimal,
        ' is handed to AddCriteria with a "Decimal" type tag, so "0" yields a GreaterThan
        ' condition on the string "0".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dol_Sold_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Dol_Sold_Nr_IN_List(values As List(Of String))
        ' Count is read before anything else, so values must not be Nothing; an empty list adds
        ' nothing. The object from NewQueryCriteria is filled in place and not passed anywhere
        ' afterwards. The list is assigned to StaticInValues with no numeric check and no
        ' DataType, unlike the single-value filters.
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
                .colname = "Dol_Sold_Nr"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null checks take no input; only the column, type tag and operator vary, with String.Empty in
    ''' the value slot.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_Nr_IsNull()
        m_DataQuery.AddCriteria("Dol_Sold_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dol_Sold_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Query Code for NonTaxableSales"

    Public Sub SetWhere_NonTaxableSales_Equals(ByVal value As String)
        ' Same validation as the Dol_Sold_Nr group: null, blank, non-numeric or zero input is
        ' ignored.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("NonTaxableSales", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_NonTaxableSales_GreaterThan(ByVal value As String)
        ' Zero and negative numbers are accepted here, unlike in the equality filter above.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("NonTaxableSales", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_NonTaxableSales_IN_List(values As List(Of String))
        ' Same shape as the other IN list filters: an empty list is ignored, and a null list fails
        ' at Count.
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
                .colname = "NonTaxableSales"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_NonTaxableSales_IsNull()
        m_DataQuery.AddCriteria("NonTaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_NonTaxableSales_IsNotNull()
        m_DataQuery.AddCriteria("NonTaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Query Code for TaxableSales"

    Public Sub SetWhere_TaxableSales_Equals(ByVal value As String)
        ' "12.50" passes every check and is sent as the Decimal 12.5.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("TaxableSales", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_TaxableSales_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("TaxableSales", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_TaxableSales_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
                .colname = "TaxableSales"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_TaxableSales_IsNull()
        m_DataQuery.AddCriteria("TaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_TaxableSales_IsNotNull()
        m_DataQuery.AddCriteria("TaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Query Code for Dept_ID"

    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Even this identifier column is matched as a Decimal, so "007" passes IsNumeric and is
        ' sent as 7.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        ' List items keep their text form, so "007" stays "007" here, while the equality filter
        ' would send 7.
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
                .colname = "Dept_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Query Code for Dept"

    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' Only null or whitespace-only input is skipped. The untrimmed value is what gets passed,
        ' so " Deli " keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The pattern operators pass True as a fifth AddCriteria argument, which the plain Equals
    ''' filter omits.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Dept_Equals only by that extra True argument.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on a short code: "C" for contains, "E" or empty for equals, "SW" for starts with,
    ''' "EW" for ends with, and "ENC" for equals with the True flag. The first matching branch adds
    ''' one condition and exits, and an unrecognised code such as "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            ' An empty code has already exited in the "E" branch, so only "ENC" reaches this
            ' branch.
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub

    Public Sub SetWhere_Dept_IN_List(values As List(Of String))
        ' Follows the same empty-list rule as the numeric IN filters, and no pattern flag is
        ' applied to the items.
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
                .colname = "Dept"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Query Code for Sale_DT"

    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so text such as "tomorrow" adds nothing instead of throwing. Unlike
        ' SetWhere_Sale_DT_DateTrunc, this path sets no TruncDate flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True for TruncDateField, so callers of the two-argument form always get TruncDate set
    ''' on the condition.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for null and blank. EndValue is only ever passed to IsDate,
        ' which returns False for Nothing, so a missing end date is allowed.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' When both values are dates, the condition is a Between from start to end. Their
            ' order is not checked, so a start later than the end is passed through as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        ' Builds the same condition as the single-date fallback of the range method, but with
        ' TruncDate forced to True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no validation step, and the caller must supply an
    ''' already parsed value.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a strict LessThan, so together with SetWhere_Sale_DT_GreaterThan it forms an open
    ''' interval that excludes both bounds.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Query Code for Store_ID"

    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Follows the same zero-skipping rule, so "0" cannot select a Store_ID of zero through
        ' this method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' The raw text goes through, so "3.0" and "3" reach AddCriteria as different strings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        ' A list is the only way to match several stores in one condition, because repeated
        ' equality calls each add a separate condition.
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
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

#End Region

#Region "Query Code for Reg_Num_NR"

    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        ' Whitespace around a number is left in place; IsNumeric accepts " 4 ", and CDec converts
        ' it to 4.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        ' Negative values pass IsNumeric, so "-1" adds a GreaterThan condition that every
        ' non-negative register number meets.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IN_List(values As List(Of String))
        ' Items are not checked with IsNumeric, so a non-numeric entry reaches StaticInValues
        ' unchanged.
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
                .colname = "Reg_Num_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Query Code for Users_UserID"

    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        ' Same equality rule as the other numeric columns: null, blank, non-numeric or zero input
        ' leaves the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        ' Because nothing is converted here, any formatting IsNumeric accepts, such as "1e3", is
        ' passed as the original text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Users_UserID_IN_List(values As List(Of String))
        ' Only a non-empty list creates a condition; an empty list leaves the query as it was.
        If values.Count > 0 Then
            Dim o_criteria = Me.DataQuery.NewQueryCriteria
            With o_criteria
                .colname = "Users_UserID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Users_UserID_IsNull()
        ' Null checks add a condition unconditionally, so calling this twice adds two identical
        ' conditions.
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
