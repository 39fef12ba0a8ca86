' Builds filter criteria for queries on the debit and credit account, department, amount, batch
' and import-flag columns by appending entries to m_DataQuery through AddCriteria. A caller
' creates the helper and calls any mix of SetWhere methods. Each call checks its input and then
' adds one criterion, or adds nothing. Criteria build up on m_DataQuery, and nothing in this class
' runs the query. Numeric columns take text and either convert it to Decimal or pass it through as
' text. Text columns pass the caller's string unchanged. Input that fails a check is dropped
' silently, so an empty search field simply adds no filter for that column.
Imports GalriVik

''' <summary>
''' Every method writes only to m_DataQuery, which this class does not declare. Calling a method
''' twice, or calling two methods on the same column, appends two criteria; it does not replace the
''' first one.
''' </summary>
Public Class V_AccountingMfgWorkOrderQueryHelper
    Inherits BaseQueryHelper


#Region "Protected QueryHelper Fields"

#End Region

#Region "Protected QueryHelper Property Fields"

#End Region

#Region "Public QueryHelper Property Fields"


#End Region


#Region "Debit_Accounting_Account_ID"

    ''' <summary>
    ''' Equals on a numeric column skips null, blank, non-numeric and zero input. So "0" or "0.00"
    ''' can never filter for zero. For example, "12" adds a Decimal 12 criterion, while "", "   ",
    ''' "abc" and "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(value As String)
        ' AndAlso evaluates left to right, so Trim runs only on a non-null value and CDbl runs
        ' only after IsNumeric has accepted the text. A numeric string too long for Decimal, such
        ' as thirty nines in a row, still passes these checks and then makes CDec throw
        ' OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            ' The text is converted with CDec before it is stored. GreaterThan below does not
            ' convert it and stores the caller's string instead.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan has no zero check. So "0" adds a greater-than criterion, while Equals with "0"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The original text is passed under the "Decimal" type name, including any surrounding
            ' spaces that the Trim check ignored. Conversion is left to AddCriteria.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' There is no input to check, so every call appends a null test. String.Empty fills the value
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Credit_Accounting_Account_ID"

    ''' <summary>
    ''' Follows the same rules as the debit account methods: null, blank, non-numeric or zero text
    ''' is skipped, and anything else is stored as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Stores the raw text. So "5" and " 5 " reach AddCriteria as different strings, even though
    ''' both pass the same check.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Appends on every call. Calling it along with Equals on this column stores both criteria side
    ''' by side.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Amnt_NR"

    ''' <summary>
    ''' Because "0" is skipped, an exact match on a zero amount is not available through this
    ''' method. "-3.5" passes IsNumeric and the zero test, so it is stored as a negative Decimal.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative text such as "-1" passes IsNumeric, and no sign or zero check applies here, so it
    ''' adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Accounting_Batch_ID"

    ''' <summary>
    ''' Nothing restricts the text to whole numbers. Any numeric, non-zero string within Decimal
    ''' range is converted and stored.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this passes the text through without conversion, so a value such as "0" or
    ''' "-2" is kept as written.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no argument and appends the null test on every call, so calling it twice stores the
    ''' test twice.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Imported_YN"

    ''' <summary>
    ''' Text columns have no numeric or zero rule; only null and whitespace-only strings are
    ''' skipped. The value is passed untrimmed, so " Y" is stored with its leading space.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Passing no fifth argument is the only difference between this call and EqualsNoCase,
            ' which uses the same _Equals operator and adds True.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Imported_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith and EndsWith all pass True as the fifth argument, the same flag
            ' that EqualsNoCase adds to _Equals.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Imported_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Imported_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to the Equals method above except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks one of the five comparisons from a code: "C", "E", "SW", "EW" or "ENC". Any other
    ''' code, such as "X", adds nothing. Visual Basic string equality treats Nothing as an empty
    ''' string, so a Nothing QueryOption matches the second test and gives Equals without the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(value As String, QueryOption As String)
        ' The value check comes first, so a null or blank value adds nothing whatever option is
        ' passed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C"                            'Contains
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then        ' Equals (Default)
                ' An empty option reaches this branch before the ENC test is evaluated. So ("Y",
                ' "") adds this _Equals criterion without the True flag.
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW"                       ' Starts With
                ' For example, ("Y", "SW") lands here and appends StartsWith with True, exactly as
                ' SetWhere_Imported_YN_StartsWith would.
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW"                       ' Ends With
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then            'Equals No Case (Default)
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This is the only way to select rows where the column is null, since every other method here
    ''' drops a blank value.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Credit_Account_TX"

    ''' <summary>
    ''' Follows the Imported_YN rules: null or whitespace-only text is skipped, and anything else is
    ''' stored exactly as given.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains passes the True flag, so it matches Contains through SetWhere_Credit_Account_TX
    ''' with option "C".
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Account_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Account_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches like SetWhere_Imported_YN. For example, ("ABC", "EW") adds EndsWith with the True
    ''' flag, and ("ABC", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C"                            'Contains
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then        ' Equals (Default)
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW"                       ' Starts With
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW"                       ' Ends With
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then            'Equals No Case (Default)
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends on every call, independent of any text criterion already added for this column.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Credit_Name_TX"

    ''' <summary>
    ''' A name made only of spaces is treated as no filter. A name with spaces around real text
    ''' keeps those spaces in the stored value.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same column and operator as Equals, with only the True argument added.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' When value is Nothing, the option is never examined and no criterion is added. At most one
    ''' criterion is added per call, because the branches are exclusive ElseIf tests.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C"                            'Contains
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then        ' Equals (Default)
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW"                       ' Starts With
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW"                       ' Ends With
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then            'Equals No Case (Default)
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The only route to a null test on this column, since a blank value is refused by the other
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Debit_Account_TX"

    ''' <summary>
    ''' The criterion holds the caller's string as given. The Trim call is used only to decide
    ''' whether the string counts as blank.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Account_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Account_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Account_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes are compared as whole strings. So "SW" selects StartsWith, while "S" or
    ''' "SWX" matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C"                            'Contains
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then        ' Equals (Default)
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW"                       ' Starts With
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW"                       ' Ends With
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then            'Equals No Case (Default)
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no value, so nothing can stop it from appending.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Debit_Name_TX"

    ''' <summary>
    ''' Same guard as the other text columns: Nothing, "" and "  " are skipped, and any other string
    ''' is passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' ("Smith", "C") adds a Contains criterion with True. ("Smith", "E") and ("Smith", "") both
    ''' add _Equals without it.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C"                            'Contains
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then        ' Equals (Default)
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW"                       ' Starts With
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW"                       ' Ends With
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then            'Equals No Case (Default)
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the null test with the "String" type name used by this column's other criteria.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region


#Region "Debit_Accounting_Dept_ID"

    ''' <summary>
    ''' Numeric rules as for the account columns: null, blank, non-numeric or zero text adds
    ''' nothing, and accepted text is stored as CDec of itself.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes the unconverted text, so its Decimal handling depends on AddCriteria rather than on
    ''' CDec here.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Appends a null test with the "Decimal" type name on every call.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Credit_Accounting_Dept_ID"

    ''' <summary>
    ''' For example, "7" is stored as Decimal 7, while "0" or "seven" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) _
                   AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and negative numbers, which Equals above would reject or convert.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Can be combined with a GreaterThan on this column. Both criteria are appended in call order.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Debit_Dept_TX"

    ''' <summary>
    ''' Text guard as for the other text columns. The caller's string, untrimmed, becomes the
    ''' criterion value.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Debit_Dept_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Valid codes are "C", "E", "SW", "EW" and "ENC". An empty or Nothing option gives Equals
    ''' without the True flag, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C"                            'Contains
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then        ' Equals (Default)
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW"                       ' Starts With
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW"                       ' Ends With
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then            'Equals No Case (Default)
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The value argument is String.Empty. The null test is carried by the IsNull operator passed
    ''' alongside it.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "Credit_Dept_TX"

    ''' <summary>
    ''' Whitespace-only input such as "   " is skipped, but " A" passes and is stored with its
    ''' leading space.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Credit_Dept_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The value guard runs before the option is read, so ("", "C") adds nothing, while ("A", "C")
    ''' adds a Contains criterion with True.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C"                            'Contains
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then        ' Equals (Default)
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW"                       ' Starts With
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW"                       ' Ends With
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then            'Equals No Case (Default)
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the null test on every call, like the other IsNull methods in this class.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

End Class
