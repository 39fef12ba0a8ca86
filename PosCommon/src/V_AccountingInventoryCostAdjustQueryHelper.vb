''' <summary>
''' Builds filter conditions for the accounting inventory cost adjustment view by adding criteria to
''' the m_DataQuery object inherited from GalriVik.BaseQueryHelper, so every setter called on one
''' instance adds to the same query. Numeric ID and amount columns get Equals, GreaterThan, IN list
''' and null tests. Text columns get Equals, Contains, StartsWith, EndsWith, EqualsNoCase, a setter
''' driven by an option code, and the same list and null tests. Value setters add nothing for blank
''' input, and numeric Equals setters also skip zero, so an empty field leaves the query unchanged.
''' The IN list setters build a criteria object through DataQuery.NewQueryCriteria instead of
''' calling AddCriteria.
''' </summary>
Public Class V_AccountingInventoryCostAdjustQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an equality test only when the text is a non-blank number other than zero; each AndAlso
    ''' short-circuits, so Trim never runs on Nothing and CDbl never runs on text that IsNumeric
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(ByVal value As String)
        ' Worked cases: Nothing, "" and "   " fail the first two tests; "abc" fails IsNumeric; "0"
        ' and "0.00" pass IsNumeric but CDbl gives 0, so no criterion is added and a zero ID
        ' cannot be matched through this setter.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) AndAlso (CDbl(value) <> 0) Then
            ' CDec turns the text into a Decimal before it reaches AddCriteria, so "12.50" is
            ' passed as 12.5 together with the "Decimal" column type.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, there is no zero check here, so "0" adds a greater-than-zero
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) Then
            ' The caller's string goes to AddCriteria unconverted and untrimmed, so " 7" is passed
            ' with its leading space.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A list with no items leaves the query unchanged; passing Nothing instead of a list makes
    ''' values.Count throw a NullReferenceException, since there is no null guard before Count.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object is filled in field by field instead of through the single
            ' AddCriteria call, because the list travels in StaticInValues rather than in the one
            ' value argument AddCriteria takes.
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Debit_Accounting_Account_ID"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            ' The strings are stored as given, with no IsNumeric or zero check and no column type
            ' set, so a list such as {"5", "x"} is kept whole.
            new_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and always adds a criterion; String.Empty only fills the value argument, and
    ''' "Decimal" matches the type the other setters for this column pass.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The helper keeps no record of earlier calls, so calling this after IsNull for the same
    ''' column adds both criteria.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guard chain as the debit account equality setter: "-4" passes because CDbl gives -4,
    ''' not 0, and is added as Decimal -4, while "0" is dropped.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A value like "1.5" passes IsNumeric and is handed over as the string "1.5", not as a
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Each call builds a fresh criteria object, so two calls with different lists produce two
    ''' separate objects rather than one merged list.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Credit_Accounting_Account_ID"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Called twice, this adds two identical null criteria; nothing in the helper checks for
    ''' duplicates.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' For amounts the zero skip matters: "0" or "0.000" adds nothing, so a zero-amount match
    ''' cannot be expressed with this setter, while "-2.75" is kept as Decimal -2.75.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan accepts zero and negatives, so "-1" adds a condition that also admits rows whose
    ''' amount is 0.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) Then
            ' Passed as text with the "Decimal" type label; the CDec conversion done in the Equals
            ' setter is not applied here.
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Amount values in the list keep their text form, so "10" and "10.00" are two distinct entries
    ''' in StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Amnt_NR"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional: each call appends one more null criterion for the amount column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The input is only tested, never trimmed, before conversion; the trimmed copy serves just the
    ''' blank check.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Blank or non-numeric batch text does not throw here; the method simply adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the other list setters: column name, InQuery operator and the caller's list go
    ''' onto a new criteria object, and an empty list does nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Accounting_Batch_ID"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text setters check only for Nothing and whitespace-only input; the value itself is passed
    ''' untrimmed, so " Y" is compared with its leading space.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            ' No fifth argument is given, so this plain equality differs from EqualsNoCase only by
            ' the missing True flag.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument, the same
    ''' flag EqualsNoCase adds to _Equals.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the Equals setter; the trailing True is the only
    ''' difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code to an operator: "C" is contains, "E" or empty is plain equality,
    ''' "SW" is starts-with, "EW" is ends-with, and "ENC" is equality with the True flag; any other
    ''' code, such as "GT", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        ' The blank-value guard runs before the option is read, so an empty value adds nothing
        ' whatever the code.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is not checked for blank strings, so {"", "Y"} keeps the empty entry, unlike the
    ''' single-value setters, which drop blanks.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Imported_YN"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty fills the value slot; the "String" type label matches the other Imported_YN
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only text such as "  " is rejected by the Trim test, but "A 1" keeps its inner
    ''' space and is compared as typed.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This method does no wildcard handling, so any pattern characters in the value reach
    ''' AddCriteria unchanged along with the True flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Worked trace: ("4010", "SW") fails the C and E tests and matches SW, adding one StartsWith
    ''' criterion; ("4010", "X") matches none of the listed codes, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Account texts in the list are kept exactly as given, including any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Credit_Account_TX"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Name filtering uses the same blank guard; a name of Nothing adds nothing rather than
    ''' throwing, because AndAlso stops before Trim.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on a name: "Ltd" is passed as the value with the Contains operator and the True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EqualsNoCase and the "ENC" branch of the dispatcher below make the identical AddCriteria
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Exactly one branch runs per call, so one call adds at most one criterion even though "E" and
    ''' "ENC" share the empty-string test.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list returns at once; a non-empty one builds the InQuery criteria for the name
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Credit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Credit_Name_TX"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mirror of the credit account text setter for the debit side, with the same "String" column
    ''' type and the same untrimmed pass-through.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Account_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Account_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Account_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes are compared as whole strings, so "C " with a trailing space matches no branch and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passing Nothing throws at values.Count; an empty list is the way to add no filter.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Debit_Account_TX"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Equality with no fifth argument; EqualsNoCase or the "ENC" code adds the True flag instead.
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Called with ("North", ""), the empty option matches the E branch and adds a plain _Equals
    ''' criterion for "North".
    ''' </summary>
    Public Sub SetWhere_Debit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Debit_Name_TX"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Department IDs follow the account ID rules: "3" becomes Decimal 3, while "0" and blank text
    ''' are dropped.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here, giving a greater-than-zero condition, which excludes zero and negative
    ''' department IDs.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list may mix numeric and non-numeric strings; nothing in this method checks them.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Debit_Accounting_Dept_ID"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guard order matters: IsNumeric must run before CDbl, because CDbl on text such as "dept"
    ''' would throw an InvalidCastException.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) AndAlso (CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Skips only blank and non-numeric text; negatives and zero go through as strings.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value) = True) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Like every list setter, it reads Count before anything else, so the list must be an
    ''' instance, possibly empty.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Credit_Accounting_Dept_ID"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same text guard; a department text of "" or Nothing leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Recognized codes are C, E, SW, EW, ENC and the empty string; any other code adds nothing and
    ''' raises no error.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Department texts in the list are stored as strings exactly as the caller supplied them.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Debit_Dept_TX"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Credit-side twin of the debit department text equality, using the same untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Worked trace: ("Stores", "C") matches the first branch and adds a Contains criterion with
    ''' True; the remaining ElseIf tests are not evaluated.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the InQuery criteria for the credit department text only when the list holds at least
    ''' one item.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Credit_Dept_TX"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Description equality passes the text exactly as entered, so trailing spaces in the input are
    ''' part of the compared value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The value is not split on spaces, so "cost adj" is passed as one search string with the
    ''' Contains operator.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Desc_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Desc_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Desc_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Worked trace: ("freight", "EW") fails C, E and SW, then matches EW and adds one EndsWith
    ''' criterion with the True flag.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Accounting_Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Last of the list setters; like the others it reads values.Count first, so the list must not
    ''' be Nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim new_criteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            new_criteria.colname = "Accounting_Desc_TX"
            new_criteria.op = GalriVik.DataqueryOps.InQuery
            new_criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds exactly one criterion, with String.Empty as its value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' With no input to check, the call always reaches AddCriteria and adds the not-null test for
    ''' the description column.
    ''' </summary>
    Public Sub SetWhere_Accounting_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Desc_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
