' Builds filter criteria for invoice location queries by adding one condition per call to the
' inherited m_DataQuery object. Each column gets its own set of SetWhere methods. String columns
' offer equals, contains, starts-with, ends-with, flagged equals, a single method that picks one
' of these from an option code, an IN list and null tests; numeric columns offer equals,
' greater-than, an IN list and null tests, tagged "Decimal". Every single-value method first drops
' Nothing, empty or whitespace-only input, so blank form fields add no condition. The methods hold
' no state of their own, and conditions from several calls accumulate on the same query object.
Imports GalriVik

Partial Public Class InvoiceLocQueryHelper
    Inherits BaseQueryHelper

    ' IsNotDBNull
    Public Sub SetWhere_Ship_Contact_TX_IsNotNull()
        ' The value is String.Empty because a null test has no operand; only the column name, its
        ' "String" type tag and the operator carry meaning.
        m_DataQuery.AddCriteria("Ship_Contact_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#Region " Web_Link_ID"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        ' Trim is used only for the test and the value is sent untrimmed: "   " adds nothing,
        ' while " W1 " passes and is sent with its spaces. The Nothing check must come first,
        ' because AndAlso then stops before value.Trim() would throw on Nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' No trailing flag is passed here, and that is the only difference from the
            ' EqualsNoCase call below, which passes True with the same column, value and operator.
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries containing value"
    Public Sub SetWhere_Web_Link_ID_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is passed by the contains, starts-with, ends-with and
            ' case-insensitive equals methods alike; AddCriteria alone interprets it.
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    ' "Retrieve entries starting with value"
    Public Sub SetWhere_Web_Link_ID_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ' "Retrieve entries ending with value"
    Public Sub SetWhere_Web_Link_ID_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' "Retrieve entries equal to value (case insensitive)"
    Public Sub SetWhere_Web_Link_ID_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Identical to SetWhere_Web_Link_ID_Equals except for the trailing True, which is what
            ' the comment above calls case insensitive.
            m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to one match style: "C" contains, "E" or empty plain equals, "SW"
    ''' starts with, "EW" ends with, and "ENC" equals with the True flag. Any other code falls
    ''' through every branch and adds no criterion, with no error raised, so a typo in the option
    ''' silently drops the filter.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                ' An empty option is caught here first and always yields the plain equals. Visual
                ' Basic string comparison treats a Nothing option as equal to String.Empty, so it
                ' lands here as well. Example: value "W12" with option "" adds Web_Link_ID _Equals
                ' "W12" without the flag.
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' Only the literal "ENC" arrives here, because an empty option has already taken
                ' the plain-equals branch above.
                m_DataQuery.AddCriteria("Web_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list makes values.Count throw a NullReferenceException, and an empty list adds
        ' no criterion.
        If (values.Count > 0) Then
            ' Unlike the other methods, this one does not call AddCriteria. It obtains a criterion
            ' from NewQueryCriteria on MyBase.DataQuery and then sets its column, operator and
            ' values field by field.
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Web_Link_ID"
            crit.op = DataqueryOps.InQuery
            ' Items are not checked: blank, whitespace-only or duplicate strings in values are
            ' assigned as given, with none of the filtering the single-value methods apply.
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " Tax_NR"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Tax_NR_Equals(ByVal value As String)
        ' Equality on this numeric column needs text that IsNumeric accepts and whose CDbl value
        ' is not zero, so "0" or "0.00" adds nothing. The AndAlso order means CDbl runs only after
        ' IsNumeric has passed; for example, "abc" is skipped instead of raising a conversion
        ' error.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' The text is converted to Decimal before it is passed, so "12.50" is sent as 12.5,
            ' while GreaterThan below hands over the original string.
            m_DataQuery.AddCriteria("Tax_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries greater than value"
    Public Sub SetWhere_Tax_NR_GreaterThan(ByVal value As String)
        ' There is no zero test here, so "0" adds Tax_NR greater than "0". The raw string, not a
        ' converted Decimal, is passed together with the "Decimal" type tag.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Tax_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Tax_NR_IN_List(ByVal values As List(Of String))
        ' List entries are passed as strings, without the IsNumeric or non-zero checks that
        ' SetWhere_Tax_NR_Equals applies. A Nothing list throws on Count.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Tax_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_Tax_NR_IsNull()
        ' The "Decimal" tag is kept even though the value is String.Empty, matching the type used
        ' by the column's other methods.
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_Tax_NR_IsNotNull()
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " CalcTax_YN"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_CalcTax_YN_Equals(ByVal value As String)
        ' CalcTax_YN is handled as a "String" column, so the same blank rule holds: Nothing, ""
        ' and whitespace add no criterion, and other text is sent untrimmed.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries containing value"
    Public Sub SetWhere_CalcTax_YN_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    ' "Retrieve entries starting with value"
    Public Sub SetWhere_CalcTax_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ' "Retrieve entries ending with value"
    Public Sub SetWhere_CalcTax_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' "Retrieve entries equal to value (case insensitive)"
    Public Sub SetWhere_CalcTax_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Web_Link_ID. For example, ("Y",
    ''' "SW") adds a starts-with criterion with the True flag, ("Y", "") adds a plain equals, and
    ''' ("Y", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_CalcTax_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("CalcTax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_CalcTax_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; otherwise a new InQuery criterion on CalcTax_YN is created
        ' and handed the list of strings.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "CalcTax_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_CalcTax_YN_IsNull()
        m_DataQuery.AddCriteria("CalcTax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_CalcTax_YN_IsNotNull()
        m_DataQuery.AddCriteria("CalcTax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " ref_discount_level_id"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_ref_discount_level_id_Equals(ByVal value As String)
        ' Equality needs numeric, non-zero text. For example, "3" is sent as Decimal 3, while "0"
        ' and "abc" add nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("ref_discount_level_id", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries greater than value"
    Public Sub SetWhere_ref_discount_level_id_GreaterThan(ByVal value As String)
        ' Negative text passes IsNumeric, so "-1" adds ref_discount_level_id greater than "-1",
        ' with the string passed unconverted.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("ref_discount_level_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_ref_discount_level_id_IN_List(ByVal values As List(Of String))
        ' Entries stay strings and are not tested with IsNumeric before they become the IN values.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "ref_discount_level_id"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_ref_discount_level_id_IsNull()
        ' The null test sends an empty value with the column's "Decimal" type tag.
        m_DataQuery.AddCriteria("ref_discount_level_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_ref_discount_level_id_IsNotNull()
        m_DataQuery.AddCriteria("ref_discount_level_id", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " Discount_Amnt_NR"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Discount_Amnt_NR_Equals(ByVal value As String)
        ' A zero discount cannot be matched this way: "0" fails the CDbl check and adds nothing.
        ' "5" is sent as Decimal 5.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Discount_Amnt_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries greater than value"
    Public Sub SetWhere_Discount_Amnt_NR_GreaterThan(ByVal value As String)
        ' Unlike the equals method, zero is allowed here, so "0" adds Discount_Amnt_NR greater
        ' than "0", passed as text.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Discount_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Discount_Amnt_NR_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count, and an empty list adds no criterion.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Discount_Amnt_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_Discount_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_Discount_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Discount_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " Ref_Discount_Type_CD"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Ref_Discount_Type_CD_Equals(ByVal value As String)
        ' Ref_Discount_Type_CD is filtered as a "String" column, with the usual blank-input rule
        ' applied before anything is added.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries containing value"
    Public Sub SetWhere_Ref_Discount_Type_CD_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    ' "Retrieve entries starting with value"
    Public Sub SetWhere_Ref_Discount_Type_CD_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ' "Retrieve entries ending with value"
    Public Sub SetWhere_Ref_Discount_Type_CD_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' "Retrieve entries equal to value (case insensitive)"
    Public Sub SetWhere_Ref_Discount_Type_CD_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("PCT", "C") adds a flagged contains on Ref_Discount_Type_CD, ("PCT", "") or
    ''' ("PCT", "E") adds a plain equals, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' Reached only by the literal "ENC", since an empty option is taken by the
                ' plain-equals branch above.
                m_DataQuery.AddCriteria("Ref_Discount_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Ref_Discount_Type_CD_IN_List(ByVal values As List(Of String))
        ' Items are assigned to StaticInValues unchecked, so blank entries become part of the IN
        ' set.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Ref_Discount_Type_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_Ref_Discount_Type_CD_IsNull()
        ' The null test passes String.Empty with the "String" type tag.
        m_DataQuery.AddCriteria("Ref_Discount_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_Ref_Discount_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Discount_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " invoice_total_nr"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_invoice_total_nr_Equals(ByVal value As String)
        ' Signed zero also counts as zero: "-0" passes IsNumeric, but CDbl gives 0, so no
        ' criterion is added. "199.99" is sent as Decimal 199.99.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("invoice_total_nr", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries greater than value"
    Public Sub SetWhere_invoice_total_nr_GreaterThan(ByVal value As String)
        ' The raw string is passed, so "1e3" or " 50 " reaches AddCriteria exactly as typed,
        ' provided IsNumeric accepts it.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("invoice_total_nr", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_invoice_total_nr_IN_List(ByVal values As List(Of String))
        ' Entries are not numerically validated before being set as the IN values for
        ' invoice_total_nr.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "invoice_total_nr"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_invoice_total_nr_IsNull()
        ' The "Decimal" tag accompanies an empty value, as in the other numeric null tests.
        m_DataQuery.AddCriteria("invoice_total_nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_invoice_total_nr_IsNotNull()
        m_DataQuery.AddCriteria("invoice_total_nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " Web_Status_CD"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Web_Status_CD_Equals(ByVal value As String)
        ' Web_Status_CD is matched as text, and a whitespace-only status code adds no criterion.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries containing value"
    Public Sub SetWhere_Web_Status_CD_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    ' "Retrieve entries starting with value"
    Public Sub SetWhere_Web_Status_CD_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ' "Retrieve entries ending with value"
    Public Sub SetWhere_Web_Status_CD_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' "Retrieve entries equal to value (case insensitive)"
    Public Sub SetWhere_Web_Status_CD_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other option methods: "C", "E" or empty, "SW", "EW" and "ENC" are
    ''' recognised, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Web_Status_CD(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Status_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Web_Status_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws a NullReferenceException on Count.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "Web_Status_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_Web_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Web_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_Web_Status_CD_IsNotNull()
        ' No input is needed; each call adds another not-null criterion on Web_Status_CD.
        m_DataQuery.AddCriteria("Web_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " PrePayments"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_PrePayments_Equals(ByVal value As String)
        ' "0" or any value whose CDbl is zero is skipped, so a zero PrePayments cannot be matched
        ' with this method.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("PrePayments", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries greater than value"
    Public Sub SetWhere_PrePayments_GreaterThan(ByVal value As String)
        ' Zero and negative values are accepted here and passed as the original text.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("PrePayments", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_PrePayments_IN_List(ByVal values As List(Of String))
        ' Entries remain strings even though the column is tagged "Decimal" elsewhere.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "PrePayments"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_PrePayments_IsNull()
        m_DataQuery.AddCriteria("PrePayments", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_PrePayments_IsNotNull()
        ' The value is an empty placeholder, and only the operator and the "Decimal" tag matter.
        m_DataQuery.AddCriteria("PrePayments", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " SalePerson"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_SalePerson_Equals(ByVal value As String)
        ' SalePerson is filtered as text: Nothing, empty or whitespace input adds no criterion,
        ' and other input is sent untrimmed.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries containing value"
    Public Sub SetWhere_SalePerson_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    ' "Retrieve entries starting with value"
    Public Sub SetWhere_SalePerson_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ' "Retrieve entries ending with value"
    Public Sub SetWhere_SalePerson_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' "Retrieve entries equal to value (case insensitive)"
    Public Sub SetWhere_SalePerson_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("Ann", "SW") adds a flagged starts-with criterion, ("Ann", "") adds a plain
    ''' equals, and ("Ann", "sw") adds nothing unless the comparison ignores case.
    ''' </summary>
    Public Sub SetWhere_SalePerson(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SalePerson", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_SalePerson_IN_List(ByVal values As List(Of String))
        ' A new InQuery criterion on SalePerson is created only when the list has at least one
        ' entry.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            crit.colname = "SalePerson"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ' IsDBNull
    Public Sub SetWhere_SalePerson_IsNull()
        ' The null test passes String.Empty with the "String" type tag.
        m_DataQuery.AddCriteria("SalePerson", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ' IsNotDBNull
    Public Sub SetWhere_SalePerson_IsNotNull()
        m_DataQuery.AddCriteria("SalePerson", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " Card_Name_TX"

    ' "Retrieve entries equal to value"
    Public Sub SetWhere_Card_Name_TX_Equals(ByVal value As String)
        ' Card_Name_TX uses the same blank-input guard as the other string columns, and the value
        ' is sent untrimmed.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ' "Retrieve entries containing value"
    Public Sub SetWhere_Card_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' The True flag is passed here, as in the other contains methods.
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    ' "Retrieve entries starting with value"
    Public Sub SetWhere_Card_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ' "Retrieve entries ending with value"
    Public Sub SetWhere_Card_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ' "Retrieve entries equal to value (case insensitive)"
    Public Sub SetWhere_Card_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Differs from SetWhere_Card_Name_TX_Equals only by the trailing True flag.
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

#End Region

End Class
