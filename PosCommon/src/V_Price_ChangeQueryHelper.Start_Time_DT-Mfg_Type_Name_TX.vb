' Builds filter criteria on the helper's query object, one column per method group: Start_Time_DT
' as a datetime, NewPrice, NewFormulaCustGroup_ID, PriceStore, Ref_Custom_ID and Ref_Unit_CD as
' decimals, and NewFormula, Custom, Unit_Name_TX, Vendor_Name_TX and Mfg_Type_Name_TX as text.
' Each SetWhere_ method checks its input first and, if the input passes, appends one criterion
' made of a column name, a DataqueryOps operator and a type tag. Blank or unparseable input is
' dropped without an error, so callers can pass raw field text straight in. Criteria pile up in
' call order on m_DataQuery, or on the base DataQuery for the IN-list methods, and nothing here
' removes or replaces an earlier criterion.
Imports GalriVik
Partial Public Class V_Price_ChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper

    'DATETIME FIELDS
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A StartValue that is Nothing, empty or only whitespace adds no criterion at all, even
        ' when EndValue holds a valid date.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' When both strings parse as dates, one Between criterion is added and both bounds are
            ' converted with CType to Date. Whether a bound is inclusive depends on how the query
            ' object renders Between.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then

                ' The With block sets properties on the criterion object that NewQueryCriteria
                ' returns. Nothing else is needed to attach it.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Start_Time_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataQueryOps.Between
                    ' The caller chooses whether the date part alone is compared. The DataType
                    ' property is not set in this branch, so it keeps the criterion's default.
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then

                ' This branch runs when only StartValue is a date, because EndValue is blank,
                ' Nothing or unparseable. The range then becomes an equality test on the start
                ' value. If StartValue itself is not a date, neither branch runs and nothing is
                ' added.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Start_Time_DT"
                    .value = CType(StartValue, Date)
                    .op = DataQueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            End If

        End If
    End Sub
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
        ' Nothing, whitespace-only or non-date text adds no criterion. IsDate runs last, so it is
        ' only reached for non-blank input.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then

            With m_DataQuery.NewQueryCriteria
                .colname = "Start_Time_DT"
                .value = CType(value, Date)
                .op = DataQueryOps._Equals
                ' TruncDate is forced to True here, unlike the range method where the caller
                ' passes it in.
                .TruncDate = True
                .DataType = "DateTime"
            End With

        End If
    End Sub
    ''' <summary>
    ''' The parameter is already a Date, so there is no validation step and every call appends a
    ''' criterion, including one for Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value slot. The IsNull operator alone decides the test, and the
    ''' same pattern is used by every IsNull and IsNotNull method below.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Start_Time_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    'DECIMAL FIELDS
    Public Sub SetWhere_NewPrice_Equals(ByVal value As String)
        ' Zero is treated as "no filter". For example, "0.00" passes IsNumeric, CDbl gives 0, and
        ' no criterion is added, while "12.50" becomes Decimal 12.5 in an equality criterion.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("NewPrice", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_NewPrice_GreaterThan(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            ' Unlike the Equals method, zero is accepted here, so "0" adds NewPrice > 0. The value
            ' is also passed on as the raw string rather than converted to Decimal.
            m_DataQuery.AddCriteria("NewPrice", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_NewPrice_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing. The items are not checked to be numeric before they become
        ' the IN values.
        If values.Count > 0 Then
            ' The IN-list methods reach the query through the base DataQuery property instead of
            ' the m_DataQuery field used by the other methods.
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "NewPrice"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_NewPrice_IsNull()
        m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_NewPrice_IsNotNull()
        m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    'TEXT FIELDS
    Public Sub SetWhere_NewFormula_Equals(ByVal value As String)
        ' Only whitespace-only input is rejected. Non-blank input is passed untrimmed, so " abc "
        ' is compared with its spaces.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_NewFormula_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to
            ' AddCriteria. The plain Equals method omits it.
            m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_NewFormula_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_NewFormula_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_NewFormula_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This differs from SetWhere_NewFormula_Equals only in the trailing True argument.
            m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" for contains, "E" or empty for equals, "SW" for
    ''' starts-with, "EW" for ends-with and "ENC" for equals with the True flag. Any other code,
    ''' such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_NewFormula(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("NewFormula", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_NewFormula_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' As with the other IN lists, an empty list adds nothing, and the values are stored
        ' without checking their content.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "NewFormula"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' This adds an IsNull test on NewFormula and needs no input.
    ''' </summary>
    Public Sub SetWhere_NewFormula_IsNull()
        m_DataQuery.AddCriteria("NewFormula", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_NewFormula_IsNotNull()
        m_DataQuery.AddCriteria("NewFormula", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    'DECIMAL FIELDS
    Public Sub SetWhere_NewFormulaCustGroup_ID_Equals(ByVal value As String)
        ' Zero or blank input adds nothing, for example "0". A value of "7" becomes Decimal 7 in
        ' an equality criterion.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("NewFormulaCustGroup_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_NewFormulaCustGroup_ID_GreaterThan(ByVal value As String)
        ' Zero passes this guard, so "0" adds NewFormulaCustGroup_ID > 0. The string itself is
        ' handed to AddCriteria.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("NewFormulaCustGroup_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_NewFormulaCustGroup_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list is skipped. The strings become the IN values unchanged.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "NewFormulaCustGroup_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' These two methods test only for presence or absence of a value, with String.Empty as the
    ''' placeholder.
    ''' </summary>
    Public Sub SetWhere_NewFormulaCustGroup_ID_IsNull()
        m_DataQuery.AddCriteria("NewFormulaCustGroup_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_NewFormulaCustGroup_ID_IsNotNull()
        m_DataQuery.AddCriteria("NewFormulaCustGroup_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_PriceStore_Equals(ByVal value As String)
        ' This follows the same rule as the other decimal Equals methods. "0" and "0.0" are
        ' ignored, and "3" adds PriceStore = 3.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("PriceStore", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_PriceStore_GreaterThan(ByVal value As String)
        ' Any numeric text, including negatives such as "-1", is accepted and passed as the
        ' original string.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("PriceStore", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_PriceStore_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' PriceStore values arrive as strings and are not parsed here, so any non-numeric entries
        ' reach the query object unchanged.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "PriceStore"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_PriceStore_IsNull()
        m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PriceStore_IsNotNull()
        m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    'TEXT FIELDS
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        ' Blank input is skipped. Otherwise this is an equality test without the trailing True
        ' flag.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True separates these text operators from the plain Equals call.
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' This uses the same code table as SetWhere_NewFormula. For example, ("ab", "SW") adds a
    ''' starts-with test on Custom, and ("ab", "") adds a plain equality test.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Custom_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Nothing is added for an empty list. Each string becomes an IN value for Custom.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Custom"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Custom_IsNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Custom_IsNotNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    'DECIMAL FIELDS
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        ' Zero counts as "no value" here, so "0" is ignored while "15" adds Ref_Custom_ID = 15.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        ' This has no zero check, unlike the Equals method, so "0" is a valid lower bound.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds no criterion.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ref_Custom_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        ' Ref_Unit_CD is handled as a decimal. Zero or non-numeric text such as "AB" adds no
        ' criterion.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        ' "0" passes and yields Ref_Unit_CD > 0, with the string passed through as given.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Strings go in unchanged as IN values for Ref_Unit_CD, and an empty list is ignored.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ref_Unit_CD"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    'TEXT FIELDS
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only text is rejected. Other text is compared exactly as given, surrounding
        ' spaces included.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        ' Contains, StartsWith and EndsWith here all pass the trailing True, matching the other
        ' text columns.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' This dispatcher follows the same pattern. "C", "E" or empty, "SW", "EW" and "ENC" select the
    ''' operator, and any unknown code silently adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list is skipped. A list that is Nothing is not guarded, and reading Count on it
        ' raises a NullReferenceException.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Unit_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    'TEXT FIELDS
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        ' A blank value adds nothing. Otherwise this is a plain equality test on Vendor_Name_TX.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The same code table applies. ("Acme", "EW") becomes an ends-with test, and ("Acme", "Q")
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Each string in a non-empty list becomes an IN value for Vendor_Name_TX.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Vendor_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    'TEXT FIELDS
    Public Sub SetWhere_Mfg_Type_Name_TX_Equals(ByVal value As String)
        ' Input is checked for blankness only. The value is not trimmed before it is stored.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' This is the last dispatcher and works like the others: the value must be non-blank, then the
    ''' code selects contains, equals, starts-with, ends-with or equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = System.String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing, and the strings are used as given.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Mfg_Type_Name_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull take no input, so each call always appends a criterion.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
End Class
