' Adds filter criteria for columns such as Item_ID, VendorPartNo, Vendor_ID, quantity, cost, flag
' and audit fields to a query object inherited from BaseQueryHelper. Most methods call AddCriteria
' with a column name, a value, a type name and an operator, and some add a fifth True argument.
' The IN-list, date-range and date-truncation methods instead take a criterion from
' NewQueryCriteria and set its fields directly. Input usually arrives as a string and is checked
' first; blank, Nothing, non-numeric or non-date input makes the call add nothing instead of
' raising an error. Each call adds at most one criterion, and criteria from several calls collect
' on the same query object.
Imports GalriVik

''' <summary>
''' The class declares no fields of its own. Every method writes into the query reached through the
''' inherited DataQuery or m_DataQuery members, so one instance collects criteria from all calls
''' made on it.
''' </summary>
Public Class VendorPartNoQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Builds an InQuery criterion on Item_ID whose NamedSubQuery is a comma-separated list of
    ''' numbers. Unlike the other methods it goes through Me.DataQuery rather than m_DataQuery. An
    ''' empty list adds no criterion, but a non-empty list with no numeric entries still adds one.
    ''' The list must not be Nothing, because Count is read before anything else.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is filled in after NewQueryCriteria returns it and is never passed to
            ' AddCriteria, so its settings reach the query only through this returned object.
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            Dim sqlstr As String = String.Empty
            ' Entries that IsNumeric rejects are skipped without notice. For example, {"12",
            ' "abc", "7"} gives "12, 7". If no entry is numeric, the text is NULL, which matches
            ' no row.
            For Each s As String In values
                If IsNumeric(s) Then
                    ' A separator goes before every entry except the first, so the text never
                    ' starts or ends with a comma. For example, "5" and then "9" give "5" and then
                    ' "5, 9".
                    If sqlstr <> String.Empty Then
                        sqlstr = sqlstr & ", "
                    End If
                    ' Numbers are written unquoted, after a CDec step that gives them invariant
                    ' form. "007" becomes "7".
                    sqlstr = sqlstr & CDec(s).ToString(System.Globalization.CultureInfo.InvariantCulture)
                End If
            Next

            If sqlstr = String.Empty Then sqlstr = "NULL"
            qc.NamedSubQuery = sqlstr
        End If
    End Sub


    ''' <summary>
    ''' Builds an InQuery criterion on VendorPartNo from quoted text literals. Each entry is wrapped
    ''' in single quotes and any single quote inside it is doubled, so {"A1", "B'2"} becomes 'A1',
    ''' 'B''2'. Entries are neither trimmed nor skipped, so an empty string becomes '' and a blank
    ''' one keeps its spaces.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(values As List(Of String))
        ' Without this guard the trailing trim below would fail. With no entries sqlstr stays "'",
        ' whose length is 1, and Substring(0, -2) would throw.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "VendorPartNo"
            qc.op = DataqueryOps.InQuery
            ' Starting with an opening quote and adding "', '" after each entry leaves one extra
            ' separator at the end. After "A1" the text is 'A1', ' with a dangling quote.
            Dim sqlstr As String = "'"
            For Each s As String In values
                sqlstr = sqlstr & Replace(s, "'", "''") & "', '"
            Next
            ' Cutting the last three characters removes the trailing comma, space and opening
            ' quote. "'A1', '" becomes "'A1'", and "'A1', 'B''2', '" becomes "'A1', 'B''2'".
            sqlstr = sqlstr.Substring(0, sqlstr.Length - 3)
            qc.NamedSubQuery = sqlstr
        End If
    End Sub


    ''' <summary>
    ''' Adds an IsNotNull test on Item_ID on every call, with no input to check. It is the only
    ''' method here that uses IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality on Part_ID. The text is converted with CDec before it is passed, so " 12 " and
    ''' "12.0" both arrive as the decimal 12. Zero means no filter: "0", "0.00" and "-0" all add
    ''' nothing, so this method cannot select rows whose Part_ID is zero.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(value As String)
        ' AndAlso stops at the first failing test. Trim runs only on a non-Nothing string, and
        ' value <> 0 converts the string to a number only after IsNumeric has passed. This way
        ' "abc" is rejected instead of throwing during that comparison.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Part_ID. The value goes to AddCriteria as the original string rather than
    ''' through CDec, tagged "Decimal". Zero is accepted here, so "0" adds Part_ID greater than "0".
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Part_ID on every call. The value argument is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Part_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on VendorPartNo without the fifth argument, the same call the "E" option makes.
    ''' The value is passed untrimmed, so " AB" keeps its leading space. Only Nothing, empty or
    ''' all-blank text is dropped.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                Then
            ' check string is nothing, empty, has blanks, and no value passed
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains passes True as the fifth AddCriteria argument, as the StartsWith, EndsWith and
    ''' EqualsNoCase forms also do. Only the plain Equals forms leave it out.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The value goes to AddCriteria exactly as given. This method does no trimming and no quote
    ''' doubling, unlike the IN-list builder above.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and True flag as the Contains and StartsWith forms, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_VendorPartNo_Equals only in passing True as the fifth argument. Both
    ''' use the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" is contains, "E" or empty is equals without the
    ''' flag, "SW" is starts-with, "EW" is ends-with and "ENC" is equals with the True flag. Any
    ''' other code, such as "X", adds nothing. VB's = operator treats a Nothing string as equal to
    ''' String.Empty, so a Nothing QueryOption also gets plain equals.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' The tests run in order and the first match wins. QueryOption is compared as given,
            ' with no trimming, so "C " matches no branch.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on VendorPartNo on every call, with String.Empty as the value and the
    ''' "String" type name.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()
        Me.m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Item_ID, passed through CDec, so "7.50" arrives as 7.5. Zero or non-numeric text
    ''' adds nothing. Lists of IDs go through SetWhere_Item_ID_IN_List2 instead.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here, so "0" gives Item_ID greater than "0", a test the Equals form cannot
    ''' build. The value stays a string.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Item_ID. It is the counterpart of SetWhere_Item_ID_IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Vendor_ID after CDec. Negative text such as "-4" passes the checks and is added
    ''' as -4; only values that compare equal to zero are skipped.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Vendor_ID with the raw string. Zero and negatives are accepted.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Vendor_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on Min_Qty_NR after CDec. Fractions pass, so "2.5" becomes 2.5, and "0" is dropped
    ''' as no filter.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Min_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Min_Qty_NR. "-1" is accepted and passed as the text "-1".
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Min_Qty_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Order_Qty_NR after CDec, following the same zero-means-no-filter rule as the
    ''' other Equals forms.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Order_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Order_Qty_NR. Its checks are the same as the Equals form except that zero is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Order_Qty_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT through AddCriteria. IsDate and CDate both read the text using the
    ''' current culture, so any text the check accepts converts without error. This form sets no
    ''' TruncDate, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' If both ends parse as dates, this adds a Between criterion. If only the start parses, it
    ''' falls back to equality on the start. If the start is blank or not a date, nothing is added,
    ''' even when EndValue is a valid date. EndValue is checked only through IsDate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' check string is nothing, empty, has blanks, and no value passed
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The Between branch sets no DataType, while the single-date branch below sets
                ' "DateTime". Both copy TruncDateField into TruncDate.
                Dim Criteria As DataQueryCriteria
                Criteria = Me.m_DataQuery.NewQueryCriteria
                Criteria.colname = "Creat_DT"
                Criteria.value = CDate(StartValue)
                Criteria.Endvalue = CDate(EndValue)
                Criteria.op = DataqueryOps.Between
                Criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim Criteria As DataQueryCriteria
                Criteria = Me.m_DataQuery.NewQueryCriteria
                Criteria.colname = "Creat_DT"
                Criteria.value = CDate(StartValue)
                Criteria.op = DataqueryOps._Equals
                Criteria.TruncDate = TruncDateField
                Criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate always True, built through NewQueryCriteria rather than
    ''' AddCriteria. Blank or unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsDate(value) Then
            Dim Criteria As DataQueryCriteria
            Criteria = Me.m_DataQuery.NewQueryCriteria
            Criteria.colname = "Creat_DT"
            Criteria.value = CDate(value)
            Criteria.op = DataqueryOps._Equals
            Criteria.TruncDate = True
            Criteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing and no check. Any Date passed,
    ''' including the default value of Date, is added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Together with SetWhere_Creat_DT_GreaterThan, this can bound Creat_DT from both sides as two
    ''' separate criteria, without the Between operator.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Creat_DT on every call, passing String.Empty with the "DateTime" type
    ''' name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY without the fifth argument. The value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Creat_BY with the True flag. The value is passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' _Equals with the True flag, the form the "ENC" option also produces.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_VendorPartNo. An unknown code adds nothing, and an
    ''' empty or Nothing code gives plain equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Creat_BY on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Mod_DT through AddCriteria, with the same culture-based IsDate and CDate pairing
    ''' as the Creat_DT form. TruncDate is not set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same flow as the Creat_DT range: Between when both ends parse, equality on the start when
    ''' only the start parses, and nothing when the start is blank or not a date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' check string is nothing, empty, has blanks, and no value passed
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Criteria As DataQueryCriteria
                Criteria = Me.m_DataQuery.NewQueryCriteria
                Criteria.colname = "Mod_DT"
                Criteria.value = CDate(StartValue)
                Criteria.Endvalue = CDate(EndValue)
                Criteria.op = DataqueryOps.Between
                Criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim Criteria As DataQueryCriteria
                Criteria = Me.m_DataQuery.NewQueryCriteria
                Criteria.colname = "Mod_DT"
                Criteria.value = CDate(StartValue)
                Criteria.op = DataqueryOps._Equals
                Criteria.TruncDate = TruncDateField
                Criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mod_DT equality with TruncDate forced to True, through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsDate(value) Then
            Dim Criteria As DataQueryCriteria
            Criteria = Me.m_DataQuery.NewQueryCriteria
            Criteria.colname = "Mod_DT"
            Criteria.value = CDate(value)
            Criteria.op = DataqueryOps._Equals
            Criteria.TruncDate = True
            Criteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date directly, so nothing is validated or parsed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Takes a Date directly. It can be combined with SetWhere_Mod_DT_GreaterThan to bound both
    ''' sides.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Mod_DT on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' _Equals with the True flag on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Mod_BY, with the same branch order and the same rule that an
    ''' unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Mod_BY on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Activ_YN. The text is passed as given, with no check that it is one character
    ''' long or any particular letter.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' _Equals with the True flag on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Activ_YN. "E" and "ENC" both use _Equals and differ only by the
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Activ_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Order_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains on Order_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Order_YN_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Order_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Order_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Order_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' _Equals with the True flag on Order_YN.
    ''' </summary>
    Public Sub SetWhere_Order_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Order_YN. A code outside C, E, SW, EW, ENC and empty adds nothing.
    ''' </summary>
    Public Sub SetWhere_Order_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Order_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Order_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Order_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Order_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Order_Item_ID after CDec. "0" is dropped, so use the IsNull form or GreaterThan
    ''' when zero matters.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Order_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Order_Item_ID with the raw string. Zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Order_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Order_Item_ID on every call.
    ''' </summary>
    Public Sub SetWhere_Order_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Order_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Equality on Extra_Cost_NR after CDec. "0.00" is skipped as zero, while "0.01" is added as
    ''' 0.01.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Extra_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Extra_Cost_NR. "0" is accepted and passed as text.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Extra_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Extra_Cost_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Extra_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Extra_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Freight_Cost_NR after CDec. Zero adds nothing.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Freight_Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Freight_Cost_NR with the raw string.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Freight_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Freight_Cost_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Freight_Cost_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Freight_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Sugg_Price_NR after CDec. Text such as "19.990" arrives as 19.99.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Sugg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Sugg_Price_NR, with zero allowed.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Sugg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Sugg_Price_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Sugg_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Sugg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Sugg_Margin_NR after CDec. Negative margins pass the checks; exact zero does
    ''' not.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Sugg_Margin_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Sugg_Margin_NR. "-5" is accepted and passed as text.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Sugg_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Sugg_Margin_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Sugg_Margin_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Sugg_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Equality on Cost_Discount_NR after CDec. Zero is treated as no filter.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' check string is nothing, empty, has blanks, is non-numeric, zero, and no value passed
            Me.m_DataQuery.AddCriteria("Cost_Discount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Cost_Discount_NR with the raw string.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False _
                AndAlso IsNumeric(value) Then
            ' check string is nothing, empty, has blanks, is non-numeric, and no value passed
            Me.m_DataQuery.AddCriteria("Cost_Discount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Cost_Discount_NR on every call.
    ''' </summary>
    Public Sub SetWhere_Cost_Discount_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Cost_Discount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Default_Vendor_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains on Default_Vendor_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Default_Vendor_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Default_Vendor_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' _Equals with the True flag on Default_Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Default_Vendor_YN, with the same order and fallbacks as the other
    ''' text columns.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Default_Vendor_YN on every call.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Exact match on Vendor_PO_Description_TX. Surrounding spaces in the value are kept.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_Equals(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains on Vendor_PO_Description_TX with the True flag. The value is passed untrimmed, so "
    ''' box" keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_Contains(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Vendor_PO_Description_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on Vendor_PO_Description_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' _Equals with the True flag on Vendor_PO_Description_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatch for Vendor_PO_Description_TX. Blank or Nothing text adds nothing
    ''' whatever the code.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull test on Vendor_PO_Description_TX on every call, with String.Empty as the
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_Description_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Vendor_PO_Description_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
