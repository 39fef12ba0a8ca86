' Adds filter criteria on customer view columns to the shared query object m_DataQuery. Each
' region covers one column and turns a caller-supplied value into one AddCriteria call, or into a
' criteria object filled in after NewQueryCriteria. String columns get equals, contains,
' starts-with, ends-with, an option-code dispatcher, list and null tests. The numeric ID columns
' get equals, greater-than, list and null tests, and the sync timestamp gets equality, range,
' truncated-date and comparison filters. Blank or unparsable input makes a method return without
' touching the query, so callers can pass raw form fields and only the filled ones become
' criteria. Nothing here clears or replaces an earlier criterion.
Imports GalriVik

Partial Public Class V_CustomerQueryHelper
    Inherits BaseQueryHelper


#Region " Ref_Discount_Level_Name "

    ''' <summary>
    ''' Exact match on Ref_Discount_Level_Name. It differs from
    ''' SetWhere_Ref_Discount_Level_Name_EqualsNoCase only in leaving off the trailing True argument
    ''' to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_Name_Equals(ByVal value As String)
        ' The trimmed copy is used only for the emptiness test. Nothing, "" and "   " add nothing,
        ' while " Gold " is passed on untrimmed, leading and trailing spaces included.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass the extra True argument to
    ''' AddCriteria; only the plain Equals method omits it.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_Name_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Discount_Level_Name_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Discount_Level_Name_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Ref_Discount_Level_Name_Equals, so the True flag
    ''' is the only thing that separates the two.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_Name_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on an option code: "C" contains, "E" exact, "SW" starts-with, "EW" ends-with,
    ''' "ENC" equals with the True flag. Any code not listed matches no branch and adds nothing. A
    ''' blank value adds nothing whatever the code, because the value guard runs first.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_Name(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty code lands here because this branch is tested before the "ENC" branch.
                ' A Nothing code does too, since VB string equality treats Nothing as equal to
                ' String.Empty. So a missing code always gives the unflagged exact match.
                m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Discount_Level_Name", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion through NewQueryCriteria instead of AddCriteria, by setting the
    ''' column name, the InQuery operator and the caller's list on the returned object.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_Name_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. values must not be Nothing, because Count is read before any
        ' other check. Items are not trimmed or screened for blanks.
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "Ref_Discount_Level_Name"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so there is no guard and every call adds an ISNULL test on the column,
    ''' passing String.Empty as the value argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_Name_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_Level_Name", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Ref_Discount_Level_Name_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Discount_Level_Name", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " FullName "

    ''' <summary>
    ''' Same guard and argument pattern as the Ref_Discount_Level_Name methods, applied to FullName.
    ''' For example, " Smith" keeps its leading space in the criterion.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Example: ("Ann", "SW") adds a Startswith criterion with the True flag, ("Ann", "X") adds
    ''' nothing, and ("", "C") adds nothing because the value check comes first.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An IN filter on FullName; the list reaches StaticInValues as given, with no per-item checks.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "FullName"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " Accounting_Link_ID "

    ''' <summary>
    ''' Although named as an ID, this column is passed with data type "String" and the value
    ''' untouched. The numeric ID columns further down convert with CDec instead, so "007" stays the
    ''' text "007" here.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the other dispatchers; an empty or Nothing code again resolves to the
    ''' unflagged exact match.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Accounting_Link_ID; an empty list adds nothing, and a Nothing list fails on
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Accounting_Link_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "Accounting_Link_ID"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " Last_Sync_DT "

    ''' <summary>
    ''' The value must pass IsDate and is then parsed with CDate under the current culture. Any time
    ''' part is kept and no TruncDate is set, unlike SetWhere_Last_Sync_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Convenience overload that forwards with TruncDateField = True, so the range compares on
    ''' truncated dates unless the three-argument form is used.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue is required: if it is blank or not a date, nothing is added even when EndValue is
    ''' a valid date.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends parse, so a BETWEEN criterion is built with value = start and Endvalue =
            ' end. IsDate returns False for a Nothing or blank EndValue, which sends such calls to
            ' the next branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim tmpqc As DataQueryCriteria
                tmpqc = m_DataQuery.NewQueryCriteria()
                tmpqc.colname = "Last_Sync_DT"
                tmpqc.value = CDate(StartValue)
                tmpqc.Endvalue = CDate(EndValue)
                tmpqc.op = DataqueryOps.BETWEEN
                tmpqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim tmpqc As DataQueryCriteria
                tmpqc = m_DataQuery.NewQueryCriteria()
                tmpqc.colname = "Last_Sync_DT"
                tmpqc.value = CDate(StartValue)
                tmpqc.op = DataqueryOps._Equals
                tmpqc.TruncDate = TruncDateField
                tmpqc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the single-date branch of the range method, but with TruncDate fixed at
    ''' True whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim tmpqc As DataQueryCriteria
                tmpqc = m_DataQuery.NewQueryCriteria()
                tmpqc.colname = "Last_Sync_DT"
                tmpqc.value = CDate(value)
                tmpqc.op = DataqueryOps._Equals
                tmpqc.TruncDate = True
                tmpqc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, not a String, so there is no blank or IsDate check. Every call adds a
    ''' criterion, including one for an uninitialised Date, which is DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Like GreaterThan, there is no guard: the Date is handed to AddCriteria as is, with data type
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' The null tests on this column pass data type "DateTime" with String.Empty as the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Last_Sync_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Last_Sync_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " Default_Terms_ID "

    ''' <summary>
    ''' Zero is treated as "no filter". After IsNumeric passes, CDbl(value) &lt;&gt; 0 rejects "0"
    ''' and "0.00", while "15" is converted with CDec and added as Decimal 15.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' IsNumeric runs first, so CDbl is only reached for text that IsNumeric accepts. "abc"
            ' is dropped before any conversion is tried.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Default_Terms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, zero is accepted, and the original string is passed rather than a CDec
    ''' result, still labelled "Decimal". For example, "0" adds a greater-than criterion with the
    ''' value "0".
    ''' </summary>
    Public Sub SetWhere_Default_Terms_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Default_Terms_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The column is Decimal, but the list holds strings and no item is checked with IsNumeric
    ''' before it goes into StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Default_Terms_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "Default_Terms_ID"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Default_Terms_ID_IsNull()
        m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Default_Terms_ID_IsNotNull()
        m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " Address_ID "

    ''' <summary>
    ''' Address_ID follows the Default_Terms_ID rules: zero or non-numeric text adds nothing for
    ''' Equals, and Equals converts the value with CDec.
    ''' </summary>
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and passes the string unconverted, the same as the other numeric GreaterThan
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    Public Sub SetWhere_Address_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "Address_ID"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and always adds an ISNULL criterion typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " Ref_Discount_Level_ID "

    ''' <summary>
    ''' For example, "3" adds Ref_Discount_Level_ID = 3 as a Decimal, while "0" or "x" leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Ref_Discount_Level_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Discount_Level_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ref_Discount_Level_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list items are strings even though the column is filtered as Decimal elsewhere in this
    ''' region.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "Ref_Discount_Level_ID"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Discount_Level_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Ref_Discount_Level_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " Tax_Exempt_YN "

    ''' <summary>
    ''' Any nonblank text is accepted for this flag column; nothing restricts the value to
    ''' particular letters, and it is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option-code dispatch as the other string columns. For example, ("Y", "E") adds an
    ''' unflagged exact match, and ("Y", "ENC") adds the flagged one.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An IN filter on Tax_Exempt_YN; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "Tax_Exempt_YN"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_Exempt_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Tax_Exempt_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Exempt_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " Tax_Exempt_TX "

    ''' <summary>
    ''' A free-text column handled like FullName: whitespace-only values are skipped, and other
    ''' values go through untrimmed.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An unlisted code such as "ew" (lower case) matches no branch, so the call adds nothing even
    ''' for a nonblank value.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read before any other check.
    ''' </summary>
    Public Sub SetWhere_Tax_Exempt_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "Tax_Exempt_TX"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Tax_Exempt_TX_IsNull()
        m_DataQuery.AddCriteria("Tax_Exempt_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Tax_Exempt_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Exempt_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " LinkTo_Vendor_ID "

    ''' <summary>
    ''' Zero means no filter here too. "0" adds nothing, and "42" adds LinkTo_Vendor_ID = 42 as a
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("LinkTo_Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than accepts "0" and keeps the original string as the value.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("LinkTo_Vendor_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list goes to StaticInValues without per-item numeric checks.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tmpqc As DataQueryCriteria
            tmpqc = Me.DataQuery.NewQueryCriteria()
            tmpqc.colname = "LinkTo_Vendor_ID"
            tmpqc.op = DataqueryOps.InQuery
            tmpqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an ISNULL criterion typed "Decimal"; it has no parameters to validate.
    ''' </summary>
    Public Sub SetWhere_LinkTo_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_LinkTo_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("LinkTo_Vendor_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region " PrintReceipt_YN "

    ''' <summary>
    ''' An exact match without the True flag, guarded the same way as the other string columns.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the True flag. Unlike the other string regions, PrintReceipt_YN has only
    ''' Equals and Contains methods here.
    ''' </summary>
    Public Sub SetWhere_PrintReceipt_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

#End Region

End Class
