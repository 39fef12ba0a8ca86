''' <summary>
''' Turns caller-supplied strings, lists and dates into filter criteria on the query object
''' inherited from GalriVik.BaseQueryHelper, one public method per column and operator. Numeric
''' columns get Equals, GreaterThan, IN-list and null tests. Text columns also get Contains,
''' StartsWith, EndsWith, a no-case equals and a dispatcher driven by a short option code, and
''' Sale_DT gets date handling. Most methods quietly ignore blank or unparsable input instead of
''' throwing, so a search form can hand over every field and only the filled ones become conditions.
''' No method reads anything another one writes, so they can be called in any order, each accepted
''' call contributing its own criterion.
''' </summary>
Public Class V_SalesSummaryWithTaxQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' The value is accepted only if it is not Nothing, is not blank after trimming, passes
    ''' IsNumeric and is non-zero as a Double; only then is it converted to Decimal and added. So
    ''' "0", "0.00" or "-0" add nothing, and zero behaves as "no filter". A number inside Double's
    ''' range but past Decimal's, such as "1E30", passes every check and then makes CType to Decimal
    ''' throw OverflowException.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        ' AndAlso short-circuits left to right, so Trim is reached only for a non-Nothing value
        ' and CType only after IsNumeric has passed; Nothing or text like "abc" therefore returns
        ' quietly instead of throwing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals there is no zero check, so "0" does add an ExtPrice-greater-than-zero
    ''' condition. The raw string, untrimmed and unconverted, is handed over with the "Decimal" type
    ''' tag, whereas Equals converts to Decimal first.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Count is read without a Nothing check, so a Nothing list throws NullReferenceException,
    ''' while an empty list adds nothing. Items are not checked as numbers even though the column is
    ''' numeric.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria and is filled field by field rather than
            ' through AddCriteria. StaticInValues receives the caller's own List reference, so
            ' editing that list afterwards changes what this criterion holds.
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "ExtPrice"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and passes no guard, so every call adds a criterion; the empty string only
    ''' fills the value argument, and the IsNull operator carries the test.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Counterpart of the IsNull method, likewise unconditional on every call.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same acceptance rules as the ExtPrice Equals method: "0" is skipped here but accepted by the
    ''' GreaterThan method below.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the trimmed-and-checked but still raw string, so " 5" goes through with its leading
    ''' space.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws; an empty list adds nothing; items are not validated.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Dept_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional, as for the other null tests.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero and non-numeric text are ignored; valid numbers are converted to Decimal before being
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero, unlike the Equals method above.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same list handling as the other IN-list methods: the caller's list object is stored, not
    ''' copied.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Category_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same zero-skip and Decimal conversion as the other numeric Equals methods.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero check; the string is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Sub_Category_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' For text columns only Nothing or blank input is rejected. The value keeps any surrounding
    ''' spaces, so "  Bakery" goes in with its leading spaces. The missing trailing True argument is
    ''' the only difference from EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the last argument, the same flag
    ''' EqualsNoCase adds to the plain equals call.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard and flag as Contains; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to the plain Equals method except for the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code and adds nothing for any code not listed, for example
    ''' "X". Every branch shares the blank-value guard, so a blank value is ignored whatever the
    ''' code.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' "C" selects Contains with the trailing True flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Dept"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test with the "String" type tag.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Blank input is ignored; anything else is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the trailing True flag, as for Dept.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Dept: C, E or empty, SW, EW, ENC; unknown codes add nothing and
    ''' a Nothing code acts like "E".
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the caller's list by reference; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Category"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only Nothing or whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the Equals method above only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch rules as the other text columns; an empty code takes the flagless equals
    ''' branch before the ENC test is reached.
    ''' </summary>
    Public Sub SetWhere_SubCategory(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("SubCategory", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is ignored; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "SubCategory"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_SubCategory_IsNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_SubCategory_IsNotNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero and non-numeric input are ignored; a number beyond Decimal's range but inside Double's
    ''' throws OverflowException at the conversion.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0" and passes the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' List items are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Store_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate guards the CType to Date, so unparsable text is skipped rather than throwing. No
    ''' TruncDate is set here, whereas the DateTrunc method sets it to True.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form that forwards with TruncDate set to True.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue must be a non-blank string. If it is not a date, nothing is added even when
    ''' EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' IsDate is false for Nothing, so a Nothing or unparsable EndValue falls through to
            ' the single-date branch below rather than throwing. The Between branch sets no
            ' DataType, while the single-date branch sets "DateTime".
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Sale_DT"
                crit.value = CType(StartValue, Date)
                crit.Endvalue = CType(EndValue, Date)
                crit.op = GalriVik.DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                crit.colname = "Sale_DT"
                crit.value = CType(StartValue, Date)
                crit.op = GalriVik.DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the single-date branch of the range method, except that TruncDate is forced to True
    ''' regardless of any argument.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            crit.colname = "Sale_DT"
            crit.value = CType(value, Date)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing or blank check. A Nothing argument arrives
    ''' as DateTime.MinValue and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Mirror of GreaterThan, with the same lack of validation.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional null test using the "DateTime" type tag.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank input is skipped; the value is passed as given, spaces included.
    ''' </summary>
    Public Sub SetWhere_StoreName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_StoreName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes and fall-through as the other text dispatchers; an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_StoreName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The caller's list is stored by reference; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_StoreName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "StoreName"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_StoreName_IsNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_StoreName_IsNotNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax_YN is treated as free text: any non-blank string is accepted, not just one or two
    ''' letters.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals plus the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other text dispatchers; a Nothing or empty code gives flagless
    ''' equals.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values are stored as given, without any check on their content.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Tax_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero is treated as "no filter" and skipped; any other number is converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_TaxableSales_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("TaxableSales", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero check; the string is passed through unconverted.
    ''' </summary>
    Public Sub SetWhere_TaxableSales_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("TaxableSales", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_TaxableSales_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "TaxableSales"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_TaxableSales_IsNull()
        m_DataQuery.AddCriteria("TaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_TaxableSales_IsNotNull()
        m_DataQuery.AddCriteria("TaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same zero-skip rule as TaxableSales.
    ''' </summary>
    Public Sub SetWhere_NonTaxableSales_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("NonTaxableSales", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0", so NonTaxableSales &gt; 0 can be requested here but not equality to zero.
    ''' </summary>
    Public Sub SetWhere_NonTaxableSales_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("NonTaxableSales", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_NonTaxableSales_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "NonTaxableSales"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_NonTaxableSales_IsNull()
        m_DataQuery.AddCriteria("NonTaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_NonTaxableSales_IsNotNull()
        m_DataQuery.AddCriteria("NonTaxableSales", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Tax_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Tax_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax_NR_IsNull()
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_NR_IsNotNull()
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Zero and non-numeric text add nothing; oversized values throw at the Decimal conversion.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Num_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Reg_Num_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same numeric Equals guard: Nothing, blank, non-numeric or zero input is ignored.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
            m_DataQuery.AddCriteria("Account_Set_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negative numbers without conversion.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Account_Set_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text equality without the trailing flag; only blank input is skipped.
    ''' </summary>
    Public Sub SetWhere_Account_Set_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Account_Set_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Account_Set_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Account_Set_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the plain Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Account_Set_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns; codes outside C, E, SW, EW, ENC and empty add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Set_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Set_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is ignored; a Nothing list throws NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Account_Set_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            crit.colname = "Account_Set_Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Account_Set_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Account_Set_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional, like every other null test in this class.
    ''' </summary>
    Public Sub SetWhere_Account_Set_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
