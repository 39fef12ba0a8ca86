' Collects filter criteria for a data query by turning caller-supplied text into calls on
' m_DataQuery.AddCriteria, the query object inherited from GalriVik.BaseQueryHelper, with one
' criterion per accepted call. Numeric columns each get an exact-match setter that drops blank,
' non-numeric and zero input and converts the rest with CDec, a GreaterThan setter that forwards
' the raw text, and an unguarded IsNull setter. Text columns each get exact, contains,
' starts-with, ends-with and no-case setters, a dispatcher that picks one of those from a short
' option code, and an IsNull setter. No state lives here besides the inherited m_DataQuery, so
' criteria accumulate across calls in the order they are made, and nothing in this class removes
' one.
Imports GalriVik

''' <summary>
''' Every method reaches m_DataQuery through Me, so that inherited member must already refer to a
''' query object before the first SetWhere call. The methods return nothing, so a skipped input
''' leaves no trace the caller can check.
''' </summary>
Public Class V_AccountingRegBalSummaryQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' The guard order matters. The IsNot Nothing test comes first, so Trim is never called on
    ''' Nothing. IsNumeric must succeed before CDbl runs, so text like "abc" is skipped rather than
    ''' raising InvalidCastException. Worked cases: "42" adds Debit_Accounting_Account_ID equal to
    ''' 42D, while Nothing, "   ", "abc", "0" and "0.00" add nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_Equals(ByVal value As String)
        ' The CDbl(value) <> 0 term makes zero mean "no filter", so this method cannot ask for an
        ' account ID of exactly zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec converts the accepted text, so " 7 " is sent as the Decimal 7. A numeric string
            ' past the Decimal range, such as "1E30", clears IsNumeric and CDbl but makes CDec
            ' throw OverflowException out of this call.
            Me.m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, this one lets zero through, so "0" adds a GreaterThan criterion
    ''' with the text "0". The text goes to AddCriteria unconverted under the "Decimal" type tag
    ''' instead of through CDec.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Trim is used only inside the guard and its result is discarded, so "  5" is
            ' forwarded with its leading spaces.
            Me.m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so each call adds one more ISNULL criterion on
    ''' Debit_Accounting_Account_ID, with String.Empty in the value position.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Uses the same guard as the debit account setter: "15" adds Debit_Accounting_Item_ID equal to
    ''' 15D, and "0", "x1" or whitespace add nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative text is accepted too: "-3" passes IsNumeric and is sent as the string "-3". Only
    ''' Nothing, whitespace-only and non-numeric text are dropped.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Calling this together with SetWhere_Debit_Accounting_Item_ID_Equals adds both criteria, and
    ''' the helper does not check whether the pair can ever match together.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Filtering on both the debit and the credit account IDs takes this call plus the debit-side
    ''' one. Each call appends its own criterion, and neither replaces the other.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Repeated calls are not merged: "10" followed by "20" leaves two separate GreaterThan
    ''' criteria on Credit_Accounting_Account_ID.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds the criterion unconditionally, even if an Equals criterion on the same column was added
    ''' earlier in the same query.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNumeric, CDbl and CDec read the text using the current culture's number format, so the
    ''' same digits with separators may be accepted or converted differently under different
    ''' regional settings.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards value as text, so a caller passing "1e3" sends that exact string rather than the
    ''' number 1000.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' No parameter and no guard; each call appends one ISNULL criterion on
    ''' Credit_Accounting_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Because zero is rejected, "0" or "0.00" cannot filter Amnt_NR to zero here. "12.50" passes,
    ''' and CDec keeps its scale, sending 12.50D.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' With "0", this is the way to get a greater-than-zero amount test, since the Equals setter
    ''' treats zero as no filter. The text "0" is handed on unchanged.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an ISNULL test on Amnt_NR without inspecting any input.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' CDbl is used only for the zero test and CDec for the value sent, so "5" is checked as 5.0
    ''' and sent as 5D. Fractional text such as "5.5" is not rejected.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Accounting_Batch_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only the guard looks at the number; the value itself is never parsed here, so whatever
    ''' numeric spelling the caller used is what AddCriteria receives.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Accounting_Batch_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Each call appends one ISNULL criterion on Accounting_Batch_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Batch_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Accounting_Batch_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Text setters check only that value is non-blank, with no length or format check, so "Y",
    ''' "yes" and "  N  " all pass, and the last reaches AddCriteria with its spaces. This is the
    ''' only Imported_YN single-operator setter that omits the fifth True argument.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as StartsWith, EndsWith and EqualsNoCase also do. The
    ''' plain Equals setter and the "E" branch of the dispatcher are the only Imported_YN calls
    ''' without it.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' value is not trimmed before use, so a prefix of "Y " keeps its trailing space when
    ''' forwarded.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace-only text is dropped by the guard, so an ends-with filter on a single space
    ''' cannot be set here.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Imported_YN_Equals; the two calls differ only by
    ''' the True passed in the fifth position.
    ''' </summary>
    Public Sub SetWhere_Imported_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps an option code to one single-operator form: "C" to Contains, "E" or empty to plain
    ''' Equals, "SW" to StartsWith, "EW" to EndsWith, and "ENC" to Equals with True. Any other code,
    ''' such as "X" or "CONTAINS", matches no branch, and the call adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Imported_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the option is examined, so a blank value adds nothing
        ' whatever QueryOption holds.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Reached by "E" and by an empty QueryOption. Under VB string comparison, a
                ' Nothing option also equals String.Empty and lands here.
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' An empty option is already taken by the "E" branch above, so only "ENC" reaches
                ' this line.
                Me.m_DataQuery.AddCriteria("Imported_YN", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the ISNULL criterion unconditionally, tagged "String" where the numeric IsNull setters
    ''' pass "Decimal".
    ''' </summary>
    Public Sub SetWhere_Imported_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Imported_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Follows the same text rules as the Imported_YN setters: only Nothing or whitespace-only
    ''' input is skipped, and "A100" is sent as typed with _Equals and no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sends the whole value with Contains and True. This code adds no wildcard characters of its
    ''' own, so "100" goes out as exactly "100".
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' A one-character prefix such as "4" is accepted, because the guard has no minimum length
    ''' beyond being non-blank.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and True flag as the Contains and StartsWith setters for Debit_Account_TX; only
    ''' the operator differs.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Produces the same AddCriteria call as the dispatcher does for this column with option "ENC".
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' With value "40" and option "SW", this makes the StartsWith call; with option "X", no branch
    ''' matches and Debit_Account_TX stays unfiltered. "E" and an empty option share one branch.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch and the plain Equals setter are the only Debit_Account_TX paths that
                ' leave out the True argument.
                Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" gets here, because the empty option is consumed by the earlier "E"
                ' branch.
                Me.m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call appends one ISNULL criterion on Debit_Account_TX, regardless of any text criteria
    ''' already added for it.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Account_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Leading or trailing spaces in value are forwarded as part of it: " Cash" passes the guard
    ''' and is sent with its leading space.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A value that is only punctuation, such as "-", is non-blank and therefore accepted.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any non-blank text; no upper-casing or other normalising is done before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the StartsWith setter for this column, switching only the operator to EndsWith.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The True flag is the only thing separating this call from
    ''' SetWhere_Debit_Account_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Each accepted call makes at most one AddCriteria call, and none when the code is unknown; no
    ''' code adds two criteria.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Taken for "E" and for an empty or Nothing option, so a caller that leaves the
                ' option blank gets the plain exact match.
                Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Unreachable for an empty option because the "E" test comes first; "ENC" is the
                ' code that selects it.
                Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends an ISNULL criterion on Debit_Account_Name_TX with no input checks.
    ''' </summary>
    Public Sub SetWhere_Debit_Account_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Account_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Only Nothing or whitespace-only input is skipped; otherwise one _Equals criterion on
    ''' Debit_Item_TX is added per call.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Repeated calls with different fragments, such as "AB" then "CD", add two separate Contains
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' The prefix is forwarded exactly as passed, including any inner spaces.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and True flag as the other pattern setters on Debit_Item_TX.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equivalent to calling SetWhere_Debit_Item_TX with option "ENC".
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes must match exactly, with no trimming, so " C" or "C " falls through every
    ''' branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The "E" branch leaves out the fifth argument, matching
                ' SetWhere_Debit_Item_TX_Equals.
                Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only by "ENC", since the "E" branch already handles an empty option.
                Me.m_DataQuery.AddCriteria("Debit_Item_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one ISNULL criterion on Debit_Item_TX per call.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Item_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' A value of "  x  " passes the guard and is forwarded untrimmed, spaces included.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sends True with Contains, like every pattern setter here.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' No minimum length beyond being non-blank, so a single letter is an accepted prefix.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Only the operator differs from the StartsWith setter for Debit_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Produces the same AddCriteria call as the dispatcher does with "ENC".
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picking "ENC" here and calling the EqualsNoCase setter produce the same AddCriteria call, so
    ''' callers can take either path.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch and the plain Equals setter are the only Debit_Item_Name_TX paths
                ' without the True argument.
                Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends an ISNULL criterion on Debit_Item_Name_TX without looking at any input.
    ''' </summary>
    Public Sub SetWhere_Debit_Item_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Item_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Same text guard as the debit-side setters; for example, "2000" is sent as the string "2000"
    ''' under the "String" tag, not converted to a number.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with True; the fragment is not trimmed or altered before it is forwarded.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Accepts any non-blank prefix for Credit_Account_TX.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and flag as the StartsWith setter; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The True flag distinguishes this from SetWhere_Credit_Account_TX_Equals, which uses the same
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The If chain stops at the first match, so each call adds at most one criterion on
    ''' Credit_Account_TX, and an unrecognised code adds none.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this line; an empty option was already taken by the "E"
                ' branch.
                Me.m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call appends one ISNULL criterion on Credit_Account_TX.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Account_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Blank or Nothing input is skipped silently; any other text, untrimmed, becomes one _Equals
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Account_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' With value "Bank" and option "C", this makes the Contains call with True; with option "EW",
    ''' it makes the EndsWith call.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the ISNULL criterion unconditionally.
    ''' </summary>
    Public Sub SetWhere_Credit_Account_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Account_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Same rules as the other text setters: non-blank text is forwarded as typed, and blank text
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "E" and an empty option share the plain Equals branch, while "ENC" selects Equals with True.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Item_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' One ISNULL criterion on Credit_Item_TX is added on every call.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Item_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Forwards the text unchanged, spaces included, once it passes the non-blank check.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Unknown codes, such as "X", fall through all branches without error, leaving
    ''' Credit_Item_Name_TX unfiltered.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends an ISNULL criterion on Credit_Item_Name_TX with no input checks.
    ''' </summary>
    Public Sub SetWhere_Credit_Item_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Item_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Uses the same numeric guard as the other ID setters, so "3" adds Debit_Accounting_Dept_ID
    ''' equal to 3D, and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative text pass here and are forwarded as text; only the Equals setter rejects
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds an ISNULL criterion on Debit_Accounting_Dept_ID with no guard.
    ''' </summary>
    Public Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Non-blank text is sent unchanged with _Equals and no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Each accepted call adds one Debit_Dept_TX criterion chosen by the code; "SW" gives
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call appends one ISNULL criterion on Debit_Dept_TX.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Dept_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Whitespace-only input is dropped, but "  Sales" is forwarded with its leading spaces.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Debit_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty or Nothing option selects the plain Equals branch, the same call as
    ''' SetWhere_Debit_Dept_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the ISNULL criterion unconditionally.
    ''' </summary>
    Public Sub SetWhere_Debit_Dept_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Debit_Dept_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' "0" leaves Credit_Accounting_Dept_ID unfiltered rather than matching zero; "8" adds it equal
    ''' to 8D through CDec.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards the raw text under the "Decimal" tag, so "8.0" is sent as "8.0" rather than as 8D.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Appends one ISNULL criterion on Credit_Accounting_Dept_ID per call.
    ''' </summary>
    Public Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' The text guard only rejects Nothing and whitespace-only values; everything else is forwarded
    ''' as typed.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes are matched exactly and without trimming, so "EW " adds nothing.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an ISNULL criterion on Credit_Dept_TX with no input checks.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Dept_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' One _Equals criterion per accepted call, with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Credit_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "ENC" gives Equals with True, the same call the EqualsNoCase setter makes.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call appends one ISNULL criterion on Credit_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Credit_Dept_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Credit_Dept_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Any non-blank text is accepted, not just single letters, so "Yes" and "Y" are both forwarded
    ''' as they stand.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Taxable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Taxable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Taxable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Taxable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' With value "N" and option "E", this makes the plain Equals call; with option "ENC", it
    ''' passes True as well.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Taxable_YN", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the ISNULL criterion on Taxable_YN unconditionally.
    ''' </summary>
    Public Sub SetWhere_Taxable_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Taxable_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Passing "0" leaves Store_ID unfiltered instead of matching zero, while "2" adds Store_ID
    ''' equal to 2D. Text such as "two" fails IsNumeric and is dropped.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed, so "0" forwards a GreaterThan criterion with the text "0".
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Appends one ISNULL criterion on Store_ID per call, whatever Store_ID criteria already exist.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Non-blank text is forwarded untrimmed with _Equals and no fifth argument.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with True; the fragment goes out exactly as passed.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps "C", "E" or empty, "SW", "EW" and "ENC" to the matching FullName setter's call; other
    ''' codes add nothing.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)


            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)


            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Startswith, True)


            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)


            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this line, since the "E" branch above already takes an empty
                ' option.
                Me.m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call appends one ISNULL criterion on FullName, tagged "String", with no guard.
    ''' </summary>
    Public Sub SetWhere_FullName_IsNull()
        Me.m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

End Class
