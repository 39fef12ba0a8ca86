' Builds filter criteria for queries over lot records by handing column name, value, type label
' and comparison operator to the m_DataQuery object inherited from BaseQueryHelper. The columns
' fall into three kinds, each with its own set of setters: numeric columns labelled "Decimal",
' text columns labelled "String", and date columns labelled "DateTime". Each setter first checks
' its raw string input, and null, blank or unparseable input returns without a criterion, so
' callers can pass form text straight through. The only state is the shared m_DataQuery, so every
' setter a caller invokes feeds criteria into that one query object.
Imports GalriVik

''' <summary>
''' Each public method ties one column to one comparison. Most call m_DataQuery.AddCriteria, but the
''' date range and DateTrunc setters fill the fields of an object from m_DataQuery.NewQueryCriteria
''' so they can set TruncDate and Endvalue.
''' </summary>
Public Class LotQueryHelper
    Inherits BaseQueryHelper

#Region "Public methods"

    ''' <summary>
    ''' Null, blank or non-numeric input adds nothing. A value that parses to zero also adds
    ''' nothing, so "0" or "0.00" means no Lot_ID filter rather than Lot_ID = 0. Any other value is
    ''' converted to Decimal before it is passed on.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_Equals(value As String)
        ' AndAlso short-circuits, so Trim is never called on Nothing. Trim is used only for the
        ' blank test, so IsNumeric and the later conversions see the untrimmed text.
        ' Whitespace-only input such as "   " is skipped here and never reaches IsNumeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The empty Then branch is how zero is skipped. For example, "0" gives CDbl 0 and adds
            ' nothing, while "12" gives CDbl 12 and adds Lot_ID _Equals 12D. IsNumeric has already
            ' passed, so CDbl does not meet unparseable text here.
            If CDbl(value) = 0 Then
            Else
                m_DataQuery.AddCriteria("Lot_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, this one does not skip zero, so "0" asks for Lot_ID greater than
    ''' 0. It also passes the original string rather than a converted Decimal, with the "Decimal"
    ''' label describing the column.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Lot_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always adds a criterion. The String.Empty value is only a placeholder,
    ''' and the IsNull operator alone describes the test.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_IsNull()
        m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' This is the plain equality form, with no trailing flag. Input made only of spaces is
    ''' skipped, but a value with surrounding spaces is passed on unchanged, spaces included.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria. The
    ''' plain Equals setter omits it.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same blank-input guard as the other text setters. Only the startsWith operator differs.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.startsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and trailing True flag. Only the EndsWith operator differs.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Lot_Name_TX_Equals. The only difference is the
    ''' trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the comparison from a short code: "C" Contains, "E" or empty plain Equals, "SW"
    ''' startsWith, "EW" EndsWith, "ENC" Equals with the True flag. Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' VB string equality treats Nothing as equal to an empty string, so a Nothing
            ' QueryOption also lands in the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.startsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Lot_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The String.Empty value is only a placeholder. It always adds the IsNull criterion.
    ''' </summary>
    Public Sub SetWhere_Lot_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Lot_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Follows the Lot_ID Equals rules. Null, blank or non-numeric input and any value equal to
    ''' zero ("0", "0.0") add nothing; other values go in as Decimal.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
            Else
                m_DataQuery.AddCriteria("Vendor_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is not skipped here. The original string is passed with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Vendor_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' IsDate guards CDate, so text that cannot be read as a date is skipped instead of throwing.
    ''' The criterion uses the full DateTime value and does not set TruncDate;
    ''' SetWhere_Receipt_DT_DateTrunc is the variant that sets it.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Receipt_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that always passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Receipt_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Four outcomes. A null or blank start adds nothing. Valid start and end dates build a Between
    ''' criterion. A valid start with a missing or invalid end falls back to an _Equals criterion on
    ''' the start date. An invalid start adds nothing, even if the end date is valid.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' EndValue is never null-checked. IsDate(Nothing) is False, so a missing end date takes
        ' the single-date branch instead of raising an error.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is built field by field from NewQueryCriteria instead of through
                ' AddCriteria. This is how Endvalue and TruncDate get set, neither of which the
                ' AddCriteria calls in this class supply.
                Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
                QueryCriteria.colname = "Receipt_DT"
                QueryCriteria.value = CDate(StartValue)
                QueryCriteria.Endvalue = CDate(EndValue)
                QueryCriteria.op = DataqueryOps.Between
                ' The TruncDateField argument is copied straight through. The two-argument
                ' overload supplies True.
                QueryCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
                QueryCriteria.colname = "Receipt_DT"
                QueryCriteria.value = CDate(StartValue)
                QueryCriteria.op = DataqueryOps._Equals
                QueryCriteria.TruncDate = TruncDateField
                QueryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the single-date branch of the range setter, but with TruncDate
    ''' always True. Null, blank or non-date input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Receipt_DT"
            QueryCriteria.value = CDate(value)
            QueryCriteria.op = DataqueryOps._Equals
            QueryCriteria.TruncDate = True
            QueryCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than text, so there is no validation. Even a default DateTime value
    ''' adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Receipt_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Receipt_DT.
    ''' </summary>
    Public Sub SetWhere_Receipt_DT_IsNull()
        m_DataQuery.AddCriteria("Receipt_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' A cost that parses to zero is read as no filter, so "0" or "0.00" adds nothing. Other
    ''' numeric text is converted to Decimal and compared with _Equals.
    ''' </summary>
    Public Sub SetWhere_Lot_Cost_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
            Else
                m_DataQuery.AddCriteria("Lot_Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is kept here, so "0" asks for costs above zero. The value is passed as the original
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Lot_Cost_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Lot_Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Lot_Cost_NR.
    ''' </summary>
    Public Sub SetWhere_Lot_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Lot_Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Text column handled like Lot_Name_TX. The value is passed untrimmed, with no flag, for a
    ''' plain equality.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Trailing True flag as with the other pattern operators.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the other Lot_Completed_YN setters, using startsWith.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.startsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using EndsWith with the True flag.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as the plain Equals setter. Only the trailing True differs.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Lot_Name_TX. "C", "E" or empty (Nothing included), "SW", "EW"
    ''' and "ENC" each choose one criterion, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.startsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Lot_Completed_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds an IsNull test on Lot_Completed_YN.
    ''' </summary>
    Public Sub SetWhere_Lot_Completed_YN_IsNull()
        m_DataQuery.AddCriteria("Lot_Completed_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero, blank, null and non-numeric input all add nothing. Other values are converted to
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
            Else
                m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed, so "0" gives Store_ID greater than 0. The original string is passed.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Exact DateTime equality without TruncDate. Unparseable text is skipped by the IsDate guard.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Overload that defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same four outcomes as the Receipt_DT range setter: blank start adds nothing, two valid dates
    ''' give Between, a valid start alone gives _Equals, and an invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' EndValue may be Nothing. IsDate then returns False and the single-date branch is used.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
                QueryCriteria.colname = "Creat_DT"
                QueryCriteria.value = CDate(StartValue)
                QueryCriteria.Endvalue = CDate(EndValue)
                QueryCriteria.op = DataqueryOps.Between
                QueryCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
                QueryCriteria.colname = "Creat_DT"
                QueryCriteria.value = CDate(StartValue)
                QueryCriteria.op = DataqueryOps._Equals
                QueryCriteria.TruncDate = TruncDateField
                QueryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' TruncDate is forced to True here, unlike SetWhere_Creat_DT_Equals, which goes through
    ''' AddCriteria without it.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Creat_DT"
            QueryCriteria.value = CDate(value)
            QueryCriteria.op = DataqueryOps._Equals
            QueryCriteria.TruncDate = True
            QueryCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' No validation, since the argument is already a DateTime.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Plain equality with no trailing flag. The untrimmed value is passed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Pattern match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using startsWith and True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using EndsWith and True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Only the trailing True separates this from SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other text dispatch setters. Empty or Nothing means plain Equals, and
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds an IsNull test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' IsDate guards CDate. The comparison keeps the time part, since TruncDate is not set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Overload that passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Blank start adds nothing. Two valid dates give Between. A valid start with an unusable end
    ''' gives _Equals on the start. An invalid start adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only StartValue is checked for null. A Nothing EndValue fails IsDate and drops to the
        ' single-date branch.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
                QueryCriteria.colname = "Mod_DT"
                QueryCriteria.value = CDate(StartValue)
                QueryCriteria.Endvalue = CDate(EndValue)
                QueryCriteria.op = DataqueryOps.Between
                QueryCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
                QueryCriteria.colname = "Mod_DT"
                QueryCriteria.value = CDate(StartValue)
                QueryCriteria.op = DataqueryOps._Equals
                QueryCriteria.TruncDate = TruncDateField
                QueryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Mod_DT_Equals, except that TruncDate is always True and the criterion is
    ''' built through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim QueryCriteria = m_DataQuery.NewQueryCriteria()
            QueryCriteria.colname = "Mod_DT"
            QueryCriteria.value = CDate(value)
            QueryCriteria.op = DataqueryOps._Equals
            QueryCriteria.TruncDate = True
            QueryCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Accepts any DateTime, including the default value, without checks.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Plain equality with no trailing flag. Whitespace-only input is skipped, and other input is
    ''' passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Pattern match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using startsWith and True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using EndsWith and True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The same _Equals operator as the plain setter, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on "C", "E" or empty, "SW", "EW" and "ENC". Any other code leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds an IsNull test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Plain equality. The input is not restricted to any particular letters, so any non-blank text
    ''' is passed on.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Pattern match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using startsWith and True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using EndsWith and True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Only the trailing True separates this from SetWhere_Activ_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the other text dispatch setters. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds an IsNull test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero-valued input such as "0" is treated as no filter. Other numeric text is converted to
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
            Else
                m_DataQuery.AddCriteria("Inventory_Receive_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is not skipped. The original string is passed under the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Inventory_Receive_ID.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' A quantity that parses to zero adds nothing, so "0" cannot select rows with Box_Qty_NR of
    ''' zero through this setter. The IsNull and GreaterThan setters remain available.
    ''' </summary>
    Public Sub SetWhere_Box_Qty_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) = 0 Then
            Else
                m_DataQuery.AddCriteria("Box_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "0" here asks for quantities greater than zero.
    ''' </summary>
    Public Sub SetWhere_Box_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Box_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Box_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Box_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Box_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Plain equality. The untrimmed value is passed with no flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Lot_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Pattern match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Lot_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using startsWith and True.
    ''' </summary>
    Public Sub SetWhere_Ref_Lot_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps.startsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using EndsWith and True.
    ''' </summary>
    Public Sub SetWhere_Ref_Lot_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The same _Equals operator as the plain setter, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Lot_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on "C", "E" or empty, "SW", "EW" and "ENC". Other codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Lot_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps.startsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Lot_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds an IsNull test on Ref_Lot_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Lot_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Lot_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Plain equality. Whitespace-only input is skipped, and other input is passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Loc_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Pattern match with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Loc_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using startsWith and True.
    ''' </summary>
    Public Sub SetWhere_Loc_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps.startsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard, using EndsWith and True.
    ''' </summary>
    Public Sub SetWhere_Loc_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Only the trailing True separates this from SetWhere_Loc_CD_Equals.
    ''' </summary>
    Public Sub SetWhere_Loc_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other text dispatch setters. Empty or Nothing gives plain Equals, and
    ''' unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Loc_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps.startsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Loc_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always adds an IsNull test on Loc_CD, with String.Empty as the placeholder value.
    ''' </summary>
    Public Sub SetWhere_Loc_CD_IsNull()
        m_DataQuery.AddCriteria("Loc_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region 'Public methods

End Class
