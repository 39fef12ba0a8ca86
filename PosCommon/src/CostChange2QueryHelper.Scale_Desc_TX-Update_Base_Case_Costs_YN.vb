Imports GalriVik

Partial Public Class CostChange2QueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Table CostChange2"
#Region "Query Helper Methods"

#Region "Scale_Desc_TX"

    ''' <summary>
    ''' Builds the WHERE criteria of a CostChange2 query by adding conditions to the shared
    ''' m_DataQuery, one public method per column and comparison. Text columns get contains,
    ''' starts-with, ends-with and two equality variants, and most also get a dispatcher that picks
    ''' one of these from a short option code. Numeric columns go through numeric checks before an
    ''' equals or greater-than criterion is added. Blank or whitespace-only input adds no criterion,
    ''' so callers can pass raw form fields and leave unused filters out. Each call adds to the same
    ''' query object, so several calls combine into one filter.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
        ' Trim is used only for the emptiness test; the untrimmed value is what goes into the
        ' criterion, so leading or trailing spaces stay part of the search text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True flag is passed on every pattern match here and is the only thing
            ' that separates the no-case equality variant from the plain one.
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the contains variant; "  " or Nothing returns without touching m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on the scale description, with the same True flag as the other pattern
    ''' operators.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same _Equals operator as the dispatcher's "E" branch, but with the extra True argument that
    ''' the "E" branch leaves off.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps QueryOption to an operator: "C" contains, "E" equals, "SW" starts-with, "EW" ends-with,
    ''' "ENC" equals with the True flag. Any other code, for example "X", passes the blank-value
    ''' guard but adds nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are compared whole with =, so "CW" does not fall into the "C" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts a list of strings for an IN comparison. A Nothing list throws on Count, and an empty
    ''' list returns without creating a criterion.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            ' The criterion object comes from DataQuery.NewQueryCriteria and is then filled in
            ' field by field, not built through AddCriteria.
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Scale_Desc_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list reference is assigned directly, so later changes to that list are
            ' visible through StaticInValues.
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so unlike the value filters it adds its criterion on every call;
    ''' String.Empty fills the value slot because IsNull compares against nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull filter, restricting rows to those where Scale_Desc_TX has a value.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Wrapped_Tare_Wght_NR"

    ''' <summary>
    ''' Numeric equality: the text must be non-blank, pass IsNumeric and be non-zero. "0", "0.00"
    ''' and "-0" all fail CDbl(value) &lt;&gt; 0, so this method cannot filter for a zero weight.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
        ' The checks short-circuit with AndAlso, so CDbl runs only after IsNumeric has accepted
        ' the text. "abc" stops at IsNumeric instead of throwing an InvalidCastException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' "12.50" becomes 12.5D here. A digit string too large for Decimal, such as forty
            ' nines, passes IsNumeric and CDbl but makes CDec throw an OverflowException.
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equals variant, zero is accepted, so "0" adds a Wrapped_Tare_Wght_NR &gt; 0
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The original string is passed with a "Decimal" type name instead of a converted
            ' number, so the conversion is left to AddCriteria.
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN-list criterion for the wrapped tare weight. The values stay strings, and no IsNumeric
    ''' check is applied to them.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Wrapped_Tare_Wght_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the decimal column; the "Decimal" type label matches the column's other filters
    ''' even though no value is compared.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Unwrapped_Tare_Wght_NR"

    ''' <summary>
    ''' Same rules as the wrapped tare filter: blank, non-numeric or zero text is ignored, so "5"
    ''' adds Unwrapped_Tare_Wght_NR = 5 and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here because only IsNumeric is checked, not the non-zero test used by the equals
    ''' filter.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Assigns colname, op and StaticInValues on a fresh criterion for Unwrapped_Tare_Wght_NR; an
    ''' empty list skips all three assignments.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Unwrapped_Tare_Wght_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an Unwrapped_Tare_Wght_NR IS NULL condition regardless of any other filters already
    ''' set.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ingredients_TX"

    ''' <summary>
    ''' Plain string equality without the True flag, the same call the "E" dispatcher code makes for
    ''' Ingredients_TX.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on the ingredients text. A value of " salt " is matched with its spaces kept,
    ''' since only the guard trims.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the plain equals filter only by the True flag passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the scale description dispatcher. "SW" with "Flour" adds a starts-with
    ''' criterion, and an unknown code such as "sw" in lower case (compared as written) adds none.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The ingredients text list is stored by reference in StaticInValues; a Nothing list raises a
    ''' NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Ingredients_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Ingredients_TX, added on every call because there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ingredients_ID"

    ''' <summary>
    ''' Numeric identifier filter with the same guard as the tare weights: "42" adds Ingredients_ID
    ''' = 42D, while "0" or "" is ignored.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Any numeric text, including negatives like "-1", is accepted and passed through as a string.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN criterion for Ingredients_ID built from strings; no numeric conversion is applied to the
    ''' list entries.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Ingredients_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Shelf_Life_TX"

    ''' <summary>
    ''' String equality on the shelf-life text with the same blank guard as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with on Shelf_Life_TX with the True flag passed, as for every pattern operator in
    ''' this class.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other text columns. An empty or Nothing QueryOption gives a plain
    ''' equals, and "ENC" gives equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion for Shelf_Life_TX from the given strings when the list has at
    ''' least one entry.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Shelf_Life_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_Custom_ID"

    ''' <summary>
    ''' Ref_Custom_ID is handled as a Decimal column: the text must be numeric and non-zero before
    ''' CDec converts it for the equals criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Ref_Custom_ID; "0" is accepted here even though the equals filter
    ''' skips it.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Ref_Custom_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Ref_Unit_CD"

    ''' <summary>
    ''' Ref_Unit_CD is typed "Decimal" here, so text codes such as "EA" fail IsNumeric and add no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Numeric greater-than on Ref_Unit_CD with the raw string handed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' IN list for Ref_Unit_CD; the entries are not checked with IsNumeric, unlike the single-value
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Ref_Unit_CD"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Dept_Num_ID"

    ''' <summary>
    ''' Department number equality; "7.0" converts to 7.0D and is kept, while "0" is dropped by the
    ''' non-zero check.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_Num_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numeric text, so "0" restricts to Dept_Num_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_Num_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Dept_Num_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Dept_Num_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds a Dept_Num_ID IS NULL condition; combined with an equals filter on the same column,
    ''' both conditions are sent.
    ''' </summary>
    Public Sub SetWhere_Dept_Num_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Num_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Num_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Product_Life_TX"

    ''' <summary>
    ''' Plain equality on Product_Life_TX with the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option-code dispatch as the other text columns; a value of "   " returns before
    ''' QueryOption is even looked at.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Product_Life_TX IN criterion; an empty list creates no criterion object at all.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Product_Life_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Life_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Target_Margin_NR"

    ''' <summary>
    ''' Target margin equality: "0.25" passes every check and becomes 0.25D, but a zero margin
    ''' cannot be filtered through this method.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Target_Margin_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan keeps the margin text as given; "0.1" goes to AddCriteria as a string with the
    ''' "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Target_Margin_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = DataQuery.NewQueryCriteria
            crit.colname = "Target_Margin_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Target_Margin_NR, typed "Decimal" like the column's value filters.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Update_Base_Case_Costs_YN"

    ''' <summary>
    ''' Update_Base_Case_Costs_YN is filtered as text. This column has only the five direct string
    ''' variants and no option-code dispatcher, IN list or null filters.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on the flag text; a whitespace-only value such as " " is treated as blank and
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag on the flag column, so "y" is sent as written with only the flag
    ''' marking the no-case comparison.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

#End Region

#End Region
#End Region

End Class
